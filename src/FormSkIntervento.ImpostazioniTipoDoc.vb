Imports ObveVik.ModPagamenti
Imports ClosedXML.Excel
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports System.Web.UI
Imports Newtonsoft.Json

Partial Public Class FormSkIntervento
    Inherits Form

    ''' <summary>
    ''' The column names below are built by appending strCodHD to fixed prefixes, so each distinct
    ''' strCodHD value gets its own set of seven columns in ARTICOLI, and the Col_ fields keep those
    ''' names for later use.
    ''' </summary>
    Sub SelezionaTipoDoc(intIDTipoDoc As Integer)
        strCodHD = GetHddID()

        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD

        ' Only the selection column is checked. When verificaEsistColonnaInDB returns 0 for it,
        ' all seven columns are created together. The other six are never checked on their own, so
        ' they are taken to exist whenever the selection column does.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", Col_seleziona) = 0 Then
            ' Types per column: the flag is a nullable bit, the quantity a real, the two prices
            ' decimal(18, 6) and the three discounts decimal(18, 3).
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")
        End If


        ' FnumCol turns each dgDettagli column name into an index held in a nCol_/ncol_ field.
        ' Other methods address cells through these indexes; PulisciCampi, for example, uses
        ' nCol_percentRic. This block must therefore run before them, and a renamed grid column
        ' has to be renamed here as well.
        nCol_IDRiga = FnumCol(dgDettagli, "IDRiga")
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
        ncol_ModListino = FnumCol(dgDettagli, "ModListino")
        nCol_DataProdLotto = FnumCol(dgDettagli, "DataProdLotto")
        ncol_IdFornRif = FnumCol(dgDettagli, "IdFornRiferimento")
        ncol_NomeFornRif = FnumCol(dgDettagli, "NomeFornitoreRif")
        ncol_QtaConsegnata = FnumCol(dgDettagli, "QtaConsegnata")
        ncol_QtaDaConsegnare = FnumCol(dgDettagli, "QtaDaConsegnare")
        nCol_StoricoPrz = FnumCol(dgDettagli, "StoricoPrezzi")
        ncol_CentroDiCosto = FnumCol(dgDettagli, "CentroDiCosto")
        ncol_IDCentroDiCosto = FnumCol(dgDettagli, "IDCentroDiCosto")
        ncol_NumColli = FnumCol(dgDettagli, "NumColli")

        TabControl1.TabPages.Remove(TabPageSpedizioni)
        ' intTipoDocumento is assigned before DSFiltraDescrDocumento is called on it, so the name
        ' shown in the title and the ID in txtIDTipoDoc come from the same document type.
        intTipoDocumento = intIDTipoDoc
        strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)
        txtIDTipoDoc.Text = intTipoDocumento

        ' The window title is the application title, the document name and "Anno:" followed by the
        ' current year taken from DataNow.
        Text = My.Application.Info.Title & " - " & strNomeDocumento & " - Anno:" & Convert.ToInt32(DataNow.Year)
        opzIvaSospesa.Visible = False
        opzIvaPerCassa.Visible = False
        lblSplitPayment.Visible = False

        ' Impostazioni_SkIntervento applies the saved per-column visibility. The cost-centre block
        ' below runs after it, so its setting of the CentroDiCosto column is the one that stands.
        ' When the company parameter is on, the column is shown even if vis_CentroDiCosto is off.
        Impostazioni_SkIntervento()


        ' The parameter is read for the current company only. When it is off, the button, combo,
        ' link and label for cost centres are hidden along with the grid column, and
        ' PopolaCentroDiCosto is not called.
        Dim bitCentriDiCosto As Boolean = cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI WHERE IDAzienda ='" & intIDAziendaCorrente & "'")
        If bitCentriDiCosto Then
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

        ' The combos are bound here, after the grid setup. PulisciCampi later selects cmbListino
        ' by value, which only finds an item once PopolaCmbListino has bound the list.
        PopolaModPagamenti()
        PopolaCmbListino()
        PopolaCmbMagazzino()
        PopolaCmbAMezzo()
        PopolaCmbCausale()
        PopolaCmbPorto()
        PopolaCmbAspetto()
        PopolaMarche()
        PopolaResponsabiliTecnici()
        PopolaStatoLavorazione()
        PopolaVociStatoSchedaIntervento()

    End Sub

    '---------------------------------------------------------------------------------------------
    '--------> UTILIZZATO ANCHE DA Fatture
    '--------> VEDI ANCHE: Mod_FormPrev.vb -> SelezionaTipoDoc(intIDTipoDoc As Integer)
    '---------------------------------------------------------------------------------------------
    Sub Impostazioni_SkIntervento()
        'In questa  routine vengono nascoste  le colonne e le voci
        'che non saranno utilizzate nel form di inserimento fatture/fatture proforma/DDT/SkIntervento/etc..

        TabControl1.TabPages.Remove(TabPageSpedizioni)
        ' Scheduling and payment-entry panels and the bulk payment insert button start hidden on
        ' this form.
        panelScadenze.Visible = False  'apre la sezione sotto dove si preme Gest Scadenze
        panSkScadPagamentiTotali.Visible = False 'apre la sezione sotto dove si preme Gest Pagamenti
        panelInsScadenzeEPagamenti.Visible = False     'permette di inserire direttamente le scadenze e i pagamenti
        btnInsModPagDaElenco.Visible = False
        lblInserisciPag.Visible = False
        opzStampaSchedaTrasporto.Visible = False

        ' The check state is restored from a stored setting keyed by the control name and this
        ' form's name, so the choice survives between sessions.
        opzMovimentaMagazzinoSK.Checked = _VisStatoCheckBox("opzMovimentaMagazzinoSK", Me.Name)
        opzInsPrzIvato.Checked = _MostraPrzIvatiInSkInterv()

        SelezionaIvatoNonIvato()

        ' The stock-visibility choice is kept in bitMostraGiacenza and applied to the Giacenza
        ' column further down, rather than being read again there.
        bitMostraGiacenza = _MostraColInSKInterv("vis_Giacenza")

        dgDettagli.Columns("CodArticolo").Visible = _MostraColInSKInterv("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInSKInterv("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInSKInterv("vis_NumColli")
        ' The number-of-packages button follows the same setting as the NumColli column, so it is
        ' visible exactly when that column is.
        If _MostraColInSKInterv("vis_NumColli") = True Then btnCalcolaNColli.Visible = True Else btnCalcolaNColli.Visible = False
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInSKInterv("vis_AliquotaIVA")
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInSKInterv("vis_colUbicazioneMag")
        dgDettagli.Columns("ModListino").Visible = _MostraColInSKInterv("vis_ModListino")

        dgDettagli.Columns("Sconto1").Visible = _MostraColInSKInterv("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInSKInterv("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInSKInterv("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInSKInterv("vis_StoricoPrezzi")

        ' This second read of the cost-centre flag decides whether the saved vis_CentroDiCosto
        ' choice is honoured at all. When the flag is off, the column stays hidden whatever the
        ' saved choice.
        Dim bitCDC As Boolean = cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI")
        If bitCDC = True Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInSKInterv("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If

        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInSKInterv("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInSKInterv("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInSKInterv("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInSKInterv("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInSKInterv("vis_Magazzino")

        If ModuloTaglieEColori = 1 Then  '0= disattivato; 1= attivato taglie e colori
            ' Colour and size share the single vis_TagliaColore setting, so they are always shown
            ' or hidden together while the module is active.
            dgDettagli.Columns("Colore").Visible = _MostraColInSKInterv("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInSKInterv("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If

        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInSKInterv("vis_ScaricaMagazzino")

        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza

        'Lotto
        dgDettagli.Columns("SerialeLotto").Visible = _MostraColInSKInterv("vis_SerialeLotto")
        dgDettagli.Columns("DataScadLotto").Visible = _MostraColInSKInterv("vis_DataScadLotto")
        dgDettagli.Columns("DataProdLotto").Visible = _MostraColInSKInterv("vis_DataProdLotto")

        dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInSKInterv("vis_NomeFornitoreRif")

        'voci
        MnuIncludiFattura.Visible = False
        ' Of the include-document menu items, only quotes and orders stay available on a job card.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False


    End Sub

    Private Sub SetUpDataGridView()

        ' One row at a time can be selected, through the row header. Row and background colours
        ' come from stored integers passed to Color.FromArgb, which reads them as packed ARGB
        ' values.
        With dgDettagli
            .ColumnHeadersHeight = 30
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            .RowsDefaultCellStyle.BackColor = Color.FromArgb(_BackColorDgDettagli("ColRIgheDgDettagli"))  'rgb(249, 242,183)
            .BackgroundColor = Color.FromArgb(_BackColorDgDettagli("ColSfondoDGDettagli"))
        End With
        ' The format string is "N" plus a digit count. If SQL_intNumDecQta returns 3, the format
        ' is "N3" and a quantity of 1.5 shows as 1.500, with group and decimal separators taken
        ' from the current culture.
        Quantità.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecQta())
        PrzIvaEscl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        PrzIvaIncl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())

        TotaleImponibile.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc())
        TotaleImposta.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc())
        ' Importo and ImportoIvato take the document-total decimal count here, replacing the
        ' price-decimal format set just above. The last assignment is the one the grid uses.
        Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc())
        ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc())

        ' When the auto-size setting is on, rows grow to fit their displayed cells and long text
        ' wraps, instead of staying one line high.
        If _ReadAutoSizeRows() = True Then
            dgDettagli.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells 'espande le righe
            dgDettagli.DefaultCellStyle.WrapMode = DataGridViewTriState.True  'mette  a capo il testo nelle celle
        End If

        ' Column positions are restored last, after visibility and formats have been set.
        AggiornaPosizioneColonne("dgDettagli")
    End Sub


    Public Sub PulisciCampi()
        ' This needs cmbSelSconto to hold at least one item; on an empty list, setting
        ' SelectedIndex to 0 throws ArgumentOutOfRangeException.
        cmbSelSconto.SelectedIndex = 0
        LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: " 'Azzera quello scritto nel rosso
        ' bitAvviaFiltro stays False while the fields are cleared and goes back to True at the
        ' end. Any code that checks this flag sees the reset as unfinished until then.
        bitAvviaFiltro = False
        ' Zero totals are written with the document's decimal count. With SQL_intNumDecTotDoc
        ' equal to 2, FormatNumber(0, 2) gives "0.00" in the current culture.
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblNotaRate.Text = Nothing
        txtFocusSu.Text = Nothing
        cmbCentriDiCosto.Text = Nothing

        lblMsgBarcode.Visible = False

        ' The field and txtIDDoc are both set to 0 so that they agree for the new card.
        intIDDocumento = 0  'ripristina id del documento nel caso fosse variato nella modifica documento
        txtIDDoc.Text = intIDDocumento
        txtIDAnagrafica.Text = 0
        txtNomInModifica.Text = Nothing

        ' This selects the price list whose IDListino is 1. If no enabled list with that ID was
        ' loaded, the combo is left with no selection.
        cmbListino.SelectedValue = 1

        txtTotCosto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotVenduto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotRicavo.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotPercRIcavo.Text = FormatNumber(0, 2) & "%"
        txtNumDoc.Text = Nothing
        cmbNr2.Text = Nothing

        txtTipoNSec.Text = Nothing
        txtRifOrdineCliente.Text = Nothing
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        txtBarcode.Text = Nothing
        txtDescrArticolo.Text = Nothing
        ' The quantity box resets to 1 rather than blank, ready for the next article.
        txtQta.Text = "1"
        txtPrezzo.Text = Nothing

        ' The detail rows are removed before the totals are zeroed, so no row remains to
        ' contribute to them.
        dgDettagli.Rows.Clear()
        txtTotImponibile.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIVA.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIvato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtNettoAPagare.Text = FormatNumber(0, SQL_intNumDecTotDoc)

        opzIvaSospesa.Checked = False 'per deselezionare il tutto.
        lblSplitPayment.Visible = False

        cmbCentriDiCosto.Text = Nothing

        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtScontoTot.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtPercRitAcconto.Enabled = False
        txtPercRitAccSuImp.Enabled = False
        lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
        txtPercRitAcconto.Text = Nothing
        lblRitAccontoSuImpon.Enabled = False
        txtRitAccontoSuImp.Enabled = False
        lblNettoAPagare.Enabled = False
        txtNettoAPagare.Enabled = False

        ' The withholding calculation is run on the freshly zeroed totals, passed as text, after
        ' its input fields have been disabled and cleared.
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)

        opzRitenutaAcconto.Checked = False
        ' This uses nCol_percentRic, which SelezionaTipoDoc sets, so that method has to have run
        ' before any call here.
        dgDettagli.Columns(nCol_percentRic).Visible = False 'False = colonna nasconsta, mostra %Ric quando devo inserire Ritenuta d'acconto

        'Dati generali Destinatario/intestatario documento
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtRagSoc_D.Text = Nothing
        txtIndirizzo_D.Text = Nothing
        txtCittà_D.Text = Nothing
        txtProvincia_D.Text = Nothing
        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing
        txtCF_D.Text = Nothing

        'Spedizione
        txtRagSociale_D2.Text = Nothing
        txtIndirizzo_D2.Text = Nothing
        txtCittà_D2.Text = Nothing
        txtProvincia_D2.Text = Nothing
        txtCap_D2.Text = Nothing

        ' The customer's country defaults to the description stored for ISO code IT, trimmed. The
        ' shipping country is left blank.
        Dim strIT As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
        cmbNazione_D.Text = strIT
        cmbNazione_D2.Text = Nothing

        cmbAMezzo.Text = Nothing
        cmbCausale.Text = Nothing
        cmbPorto.Text = Nothing
        cmbAspetto.Text = Nothing
        txtNumColli.Text = Nothing
        txtPeso.Text = Nothing


        'dati pagamento
        cmbPagamento.Text = Nothing
        txtAcconto.Text = Nothing
        txtSaldato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtDaSaldare.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotImportoPagamento.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtDataSaldoDoc.Text = ""
        opzDocSaldato.Checked = False
        ' The salmon background goes with the unpaid state set just above, and the link for
        ' changing the settlement date is hidden until a date exists.
        panInfoPagDoc.BackColor = Color.Salmon
        linkModDataSaldoDoc.Visible = False

        dgRatePagamenti.Rows.Clear()
        dgDocInclusi.Rows.Clear()

        'Dati Generali intervento
        txtIDVeicoloCliente.Text = Nothing
        cmbMarca.Text = Nothing
        txtModelloAuto.Text = Nothing
        txtTarga.Text = Nothing
        txtTelaio.Text = Nothing
        txtKMPercorsi.Text = Nothing
        cmbStatoLavoro.Text = Nothing
        cmbResponsabile.Text = Nothing
        txtDescrizioneLavori.Text = Nothing
        txtSegnalazioni.Text = Nothing
        txtListaDanni.Text = Nothing
        txtPreventivoSpesa.Text = Nothing
        txtDifettoRiscontrato.Text = Nothing
        txtInterventoEseguito.Text = Nothing
        txtDataConsegna.Text = ""
        txtDataIngresso.Text = ""
        txtOraConsegna.Text = Nothing

        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(0, SQL_intNumDecQta)

        dgDocInclusi.Rows.Clear()
        dgFileAllegati.Rows.Clear()
        ' The attachment preview returns to the browser control, which is pointed at an empty
        ' address so no earlier attachment stays on screen.
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
        ' The company's default bank is filled in again after the payment fields have been
        ' cleared.
        BancaPredefinitaAzienda()

        ' The job-card state is set by its display text, so the combo shows "Aperta" even though
        ' no item is chosen by value.
        cmbStatoSchedaIntervento.Text = "Aperta"

        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing

        bitAvviaFiltro = True

        ' The below-minimum-stock timer is stopped and its button goes back to the plain icon, so
        ' a new card starts without that indication.
        TimerSottoscorta.Stop()
        btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black


    End Sub

    ''' <summary>
    ''' Warehouses are listed in IDMagazzino order. The combo shows the name and keeps the ID as its
    ''' value.
    ''' </summary>
    Sub PopolaCmbMagazzino()
        Dim myCMDstring As String = "SELECT Magazzino, IDMagazzino " &
                                    "FROM TabMagazzini " &
                                    "ORDER BY IDMagazzino"
        Dim DS As New DataSet
        DS = cl._DataSet(myCMDstring, "TabMagazzini")
        cmbMagazzino.DataSource = DS.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub
    Sub PopolaCmbListino()
        Dim bitAbilitato As Boolean = True
        ' The Boolean is joined into the SQL as text, so the filter reads abilitato = 'True',
        ' which SQL Server converts to the bit value 1. Only enabled price lists are loaded,
        ' ordered by company and then by list ID.
        Dim stringa_sql_cmbListino As String = "SELECT Descrizione, IDListino " &
                                            "FROM TabListiniDescrizione " &
                                            "WHERE ID > '0'  AND abilitato = '" & bitAbilitato & "' ORDER BY IDAzienda, IDListino"
        Dim DS1 As New DataSet
        DS1 = cl._DataSet(stringa_sql_cmbListino, "TabListiniDescrizione")
        cmbListino.DataSource = DS1.Tables("TabListiniDescrizione")
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"
    End Sub

    ''' <summary>
    ''' Payment terms are loaded alphabetically, with the description shown and IDModPagamento kept
    ''' as the combo's value.
    ''' </summary>
    Sub PopolaModPagamenti()
        Dim SelStringa As String = "SELECT Descrizione, IDModPagamento " &
                                    "FROM TabModalitaPagamento " &
                                    "ORDER BY Descrizione"
        Dim DS As New DataSet
        DS = cl._DataSet(SelStringa, "TabModalitaPagamento")
        cmbPagamento.DataSource = DS.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub

    Sub PopolaCmbAMezzo()
        Dim DS1 As DataSet
        DS1 = SQL_DSTabAMezzo(Nothing)
        ' The table name must match the one given by SQL_DSTabAMezzo. Tables with an unknown name
        ' returns Nothing, and the combo would then be bound to no data.
        cmbAMezzo.DataSource = DS1.Tables("TabeAmezzo")
        cmbAMezzo.DisplayMember = "Descrizione"
        cmbAMezzo.ValueMember = "IDAmezzo"
    End Sub
    Sub PopolaCmbCausale()
        Dim DS1 As DataSet
        DS1 = SQL_DSTabCausaleTrasporto(Nothing)
        ' Transport reasons are shown by CausaleTrasporto and valued by IDCausale, and depend on
        ' the same table-name match with SQL_DSTabCausaleTrasporto.
        cmbCausale.DataSource = DS1.Tables("TabCausaleTrasporto")
        cmbCausale.DisplayMember = "CausaleTrasporto"
        cmbCausale.ValueMember = "IDCausale"
    End Sub
    Sub PopolaCmbPorto()
        Dim DS1 As DataSet
        DS1 = SQL_DSTAbePorto(Nothing)
        ' Carriage terms come from SQL_DSTAbePorto under the table name TAbePorto, with IDporto as
        ' the value behind each description.
        cmbPorto.DataSource = DS1.Tables("TAbePorto")
        cmbPorto.DisplayMember = "Descrizione"
        cmbPorto.ValueMember = "IDporto"
    End Sub

End Class
