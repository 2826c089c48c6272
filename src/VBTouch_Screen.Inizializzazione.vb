Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits Form

    ''' <summary>
    ''' Looks up the position of each named column of dgDettagli and keeps it in a field, so other
    ''' code can address cells by number, as AnnotaArt does with nCol_Descrizione and ncol_Giacenza
    ''' in dgDettagli.Item(column, row). The field ncol_TipoConto is filled from the column named
    ''' "colTipoConto", not "TipoConto".
    ''' </summary>
    Public Sub ValorizzaNumCol()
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

        ncol_Giacenza = FnumCol(dgDettagli, "Giacenza")

        ncol_SerialeLotto = FnumCol(dgDettagli, "SerialeLotto")
        ncol_DataScadLotto = FnumCol(dgDettagli, "DataScadLotto")
        ncol_IDTipologiaArt = FnumCol(dgDettagli, "IDTipologiaArt")
        ncol_NumReparto = FnumCol(dgDettagli, "NumReparto")
        ncol_Taglia = FnumCol(dgDettagli, "Taglia")
        ncol_Colore = FnumCol(dgDettagli, "Colore")
        ncol_IDColore = FnumCol(dgDettagli, "IDColore")
        ncol_IDTaglia = FnumCol(dgDettagli, "IDTaglia")

        ' The Colore and Taglia columns are shown only when ModuloTaglieEColori is exactly 1; any
        ' other value hides them. Inizializza sets the same two columns again from the
        ' "vis_TagliaColore" setting, so whichever of the two routines runs last decides what is
        ' visible.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = True
            dgDettagli.Columns("Taglia").Visible = True
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If

        ' The four lot columns are always switched together: all are hidden when lot management is
        ' off and all are shown when it is on. Inizializza later narrows each one by its own
        ' "vis_" setting.
        If Mod_CreaFileConfig._GestLottiSeriali() = False Then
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

        ' Hiding or showing a DataGridView column does not change its Index, so these lookups give
        ' the same positions whether they run before or after the visibility changes above.
        ncol_ModListino = FnumCol(dgDettagli, "ModListino")
        nCol_DataProdLotto = FnumCol(dgDettagli, "DataProdLotto")
        ncol_IdFornRif = FnumCol(dgDettagli, "IdFornRiferimento")
        ncol_NomeFornRif = FnumCol(dgDettagli, "NomeFornitoreRif")
        ncol_reso = FnumCol(dgDettagli, "Reso")
    End Sub

    ''' <summary>
    ''' The order matters here. The combo boxes are filled first. Category 1 is then selected, and
    ''' the product buttons are filtered on it. Next come the per-machine article columns and the
    ''' document type. After SetUpDataGridView, the configured column visibility is applied, and the
    ''' quick-payment buttons are read last.
    ''' </summary>
    Public Sub Inizializza(ByVal intIDTipoDoc As Integer)
        'Setta/Prepara combobox
        PopolaComboBox()

        intIDCategoriaSelez = 1

        ' With FlatButtons, fixed sizing and an item height of 1 pixel, the tab headers of
        ' TabConfigurazione collapse, so its pages can only be switched from code.
        TabConfigurazione.Appearance = TabAppearance.FlatButtons
        TabConfigurazione.ItemSize = New Size(0, 1)
        TabConfigurazione.SizeMode = TabSizeMode.Fixed

        InizializzaTastiCategorie(False)
        CreaPulsanti()

        ' Marks btnCfg01 as the active button, which matches the category 1 filter applied on the
        ' next line.
        btnCfg01.ForeColor = Color.WhiteSmoke
        btnCfg01.BackColor = Color.DarkRed
        FiltraArticoliInPulsanti(intIDCategoriaSelez, False)

        ' Each work column in ARTICOLI carries the GetHddID value as a suffix, so every machine
        ' gets its own set. For example, a suffix of "X1" gives "_seleziona X1" without the space,
        ' that is "_selezionaX1", and "_InsQtàX1".
        strCodHD = GetHddID()
        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD

        ' Only the Col_seleziona column is checked. When it is missing, all seven columns are
        ' created together, so the existence of that one column is taken to mean the other six
        ' exist as well.
        Dim e As Integer = verificaEsistColonnaInDB("ARTICOLI", Col_seleziona)

        If e = 0 Then
            'crea tutte le colonne
            Call CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            Call CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")
        End If

        ' Both the description and the name of the document are filled from the same
        ' DSFiltraDescrDocumento lookup on intTipoDocumento.
        intTipoDocumento = intIDTipoDoc
        strDescrizioneDoc = DSFiltraDescrDocumento(intTipoDocumento)
        strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)
        SetUpDataGridView()

        txtBarcode.Focus()

        '------------------
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInVBanco("vis_colUbicazioneMag")
        ' Each column's visibility comes from its own "vis_" key read by _MostraColInVBanco. These
        ' settings override whatever ValorizzaNumCol set for the same columns.
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInVBanco("vis_colUbicazioneMag")
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInVBanco("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInVBanco("vis_categoria")
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInVBanco("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInVBanco("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInVBanco("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInVBanco("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInVBanco("vis_Sconto3")
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInVBanco("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInVBanco("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInVBanco("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInVBanco("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInVBanco("vis_Magazzino")
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInVBanco("vis_ScaricaMagazzino")
        ' The stock visibility setting is also kept in bitMostraGiacenza, so it can be consulted
        ' without reading the setting again.
        bitMostraGiacenza = _MostraColInVBanco("vis_Giacenza")
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza

        dgDettagli.Columns("Importo").Visible = _MostraColInVBanco("vis_Importo")
        ' The module flag takes priority over the setting: when the size and colour module is off,
        ' both columns stay hidden whatever "vis_TagliaColore" says.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInVBanco("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInVBanco("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If

        ' Lot columns follow their individual settings only while lot management is enabled;
        ' otherwise all four are forced hidden.
        If _GestLottiSeriali() = True Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInVBanco("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInVBanco("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInVBanco("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInVBanco("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        ' The VAT-inclusive price option is set from configuration before SelezionaIvatoNonIvato
        ' runs.
        opzInsPrzIvato.Checked = _MostralPrzIvatiInVB()

        SelezionaIvatoNonIvato()

        'V.3.0.1.6
        Dim bitAbilitaGestOperatori As Boolean
        ' The operator label is made visible only when DBAttivaLogin is true. When it is false,
        ' the label keeps whatever state it already had.
        bitAbilitaGestOperatori = cl.sqlScalar_bit("SELECT DBAttivaLogin FROM TAB_PARAMETRI")

        'V.3.0.1.7
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagVB FROM TAB_PARAMETRI")
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenVB FROM TAB_PARAMETRI")

        If bitAbilitaGestOperatori = True Then
            lblOperatore.Visible = True
            lblOperatore.Text = "OPERATORE: " & strUtenteCorrente
        End If
        ' The till identifier is trimmed before it is shown after the "CASSA: " prefix.
        lblCassa.Text = "CASSA: " & Trim(_IdentificativoCASSA())
        '------------------

        LetturaPagamPredefiniti()
    End Sub

    ''' <summary>
    ''' Configures the four quick-payment buttons in the same way. A slot whose description has zero
    ''' length shows ". . . ." and gets Tag 0. Otherwise the button shows the trimmed description
    ''' and carries that payment type's ID in its Tag, so Tag 0 marks an unconfigured slot.
    ''' </summary>
    Public Sub LetturaPagamPredefiniti()
        '1
        If Len2(_MostraDescrTipoPag1) = 0 Then
            btnPagRapido1.Text = ". . . ."
            btnPagRapido1.Tag = 0
        Else
            btnPagRapido1.Text = Trim(_MostraDescrTipoPag1)
            btnPagRapido1.Tag = _MostraIDTipoPag1()
        End If

        '2
        If Len2(_MostraDescrTipoPag2) = 0 Then
            btnPagRapido2.Text = ". . . ."
            btnPagRapido2.Tag = 0
        Else
            btnPagRapido2.Text = Trim(_MostraDescrTipoPag2)
            btnPagRapido2.Tag = _MostraIDTipoPag2()
        End If

        '3
        If Len2(_MostraDescrTipoPag3) = 0 Then
            btnPagRapido3.Text = ". . . ."
            btnPagRapido3.Tag = 0
        Else
            btnPagRapido3.Text = Trim(_MostraDescrTipoPag3)
            btnPagRapido3.Tag = _MostraIDTipoPag3()
        End If

        '4
        If Len2(_MostraDescrTipoPag4) = 0 Then
            btnPagRapido4.Text = ". . . ."
            btnPagRapido4.Tag = 0
        Else
            btnPagRapido4.Text = Trim(_MostraDescrTipoPag4)
            btnPagRapido4.Tag = _MostraIDTipoPag4()
        End If
    End Sub

    ''' <summary>
    ''' Makes the detail grid read-only with single full-row selection, so a click always selects
    ''' one whole row. It also sets number formats from the decimal-place parameters. For example,
    ''' if SQL_intNumDecPrz is 3, the price columns get "N3" and show 10.5 with three decimals,
    ''' using the current culture's separators.
    ''' </summary>
    Private Sub SetUpDataGridView()

        With dgDettagli
            .ColumnHeadersHeight = 30
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ReadOnly = True

            ' The "N0" format shows discounts with no decimals, so a value of 12.4 is displayed as
            ' "12".
            Sconto1.DefaultCellStyle.Format = "N0"
            Sconto2.DefaultCellStyle.Format = "N0"
            Sconto3.DefaultCellStyle.Format = "N0"

            ' Quantities use their own decimal count, SQL_intNumDecQta, which is separate from the
            ' price decimals used by the columns below.
            Quantità.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecQta)
            PrzIvaEscl.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            PrzIvaIncl.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            PrzUnitScontato.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            PrzUnitScontatoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            TotImponibileRicavo.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            prezzoAcquisto.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            przAcquistoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)

            TotaleImponibile.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            ' TotaleImposta is always formatted with eight decimals and does not follow
            ' SQL_intNumDecPrz.
            TotaleImposta.DefaultCellStyle.Format = "N" & Convert.ToString(8)

            TotImponibileRicavo.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz)
        End With


    End Sub

    ''' <summary>
    ''' Passes the description and stock of the row holding the current cell to
    ''' RegAnnotaArticoloInEseurimento. An empty grid exits at once. A DBNull stock value is passed
    ''' as 0; any other value is converted implicitly to Single.
    ''' </summary>
    Public Sub AnnotaArt()
        If dgDettagli.RowCount = 0 Then Exit Sub


        Dim index As Integer
        index = dgDettagli.CurrentCell.RowIndex
        Dim strDescrArt As String = Trim(dgDettagli.Item(nCol_Descrizione, index).Value)


        Dim sngGiacenzaArt As Single
        If (IsDBNull(dgDettagli.Item(ncol_Giacenza, index).Value) = False) Then
            sngGiacenzaArt = dgDettagli.Item(ncol_Giacenza, index).Value
        Else
            sngGiacenzaArt = 0
        End If


        RegAnnotaArticoloInEseurimento(strDescrArt, sngGiacenzaArt)
    End Sub

    'Load combo box using secondary thread
    Private Sub ThreadTask()
        LoadComboBox()
    End Sub

    'Populate combobox
    Private Sub LoadComboBox()
        ' When called from a worker thread, such as ThreadTask, the method re-invokes itself on
        ' the UI thread through LoadComboBoxDelegate. Any exception raised by Invoke is swallowed.
        If Me.InvokeRequired Then
            Try
                Me.Invoke(New LoadComboBoxDelegate(AddressOf LoadComboBox))

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Resets the form for a new sale. It clears the customer, destination, vehicle, detail and
    ''' payment fields, and every total is reset to zero formatted with SQL_intNumDecTotDoc. For
    ''' example, with 2 decimals each total shows "0.00".
    ''' </summary>
    Public Sub PulisciCampi()

        dgImportoRata.DefaultCellStyle.Format = "N" & CStr(ModSQL_TabParametri.SQL_intNumDecTotDoc)
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblNotaRate.Text = Nothing

        opzScontrinoOK.Checked = False

        txtDisplayDescr.Text = ""
        '------------------------------------


        intIDFattura = 0
        ' The invoice ID is reset to 0 both in intIDFattura and in its text box, so the two stay
        ' in step.
        txtIDFattura.Text = intIDFattura

        txtIDCliente.Text = Nothing
        txtCliente.Text = Nothing
        cmbListino.Text = Nothing
        txtNumDoc.Text = Nothing


        cmbNr2.Text = Nothing
        txtRagSoc_D.Text = Nothing
        txtIndirizzo_D.Text = Nothing
        txtCittà_D.Text = Nothing
        txtProvincia_D.Text = Nothing
        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing
        txtCF_D.Text = Nothing
        ' The nation is not left blank; it defaults to the country name that
        ' SQL_RicavaStatoDaCodISO returns for the ISO code "IT".
        cmbNazione_D.Text = SQL_RicavaStatoDaCodISO("IT")
        txtBarcode.Text = Nothing
        ' Rows.Clear only works on unbound grids. If a DataSource were bound to either of these
        ' grids, this call would throw.
        dgDocInclusi.Rows.Clear()
        dgDettagli.Rows.Clear()
        txtDisplayDescr.Text = ""
        txtDisplay.Text = "0"

        '-------------
        txtIDVeicoloCliente.Text = Nothing

        cmbMarca.Text = Nothing
        txtModelloAuto.Text = Nothing
        txtTarga.Text = Nothing

        txtTelaio.Text = Nothing
        txtKMPercorsi.Text = Nothing
        '-------------

        txtTotImponibile.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIVA.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblTotIvato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtContante.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtResto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotVenduto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotCosto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotRicavo.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblNumPezzi.Text = 0
        lblScontoTot.Text = "0"

        ' This column is hidden by its position rather than by its name, so reordering the grid's
        ' columns changes which column this line hides.
        dgDettagli.Columns(22).Visible = False

        cmbPagamento.Text = Nothing
        txtSaldato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtDaSaldare.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotImportoPagamento.Text = FormatNumber(0, SQL_intNumDecTotDoc)

        dgRatePagamenti.Rows.Clear()
        txtDataSaldoDoc.Text = ""
        opzDocSaldato.Checked = False

        '-------
        panInfoPagDoc.BackColor = Color.Salmon
        ' The payment panel goes back to its unpaid colour, and the link for changing the payment
        ' date is hidden until it is needed again.
        linkModDataSaldoDoc.Visible = False

        BancaPredefinitaAzienda()

        'V.3.0.1.4
        TimerSottoscorta.Stop()
        ' The low-stock timer is stopped, and the order button gets back its resting black icon,
        ' so nothing from the previous sale carries over.
        btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black
    End Sub

    ''' <summary>
    ''' Binds the warehouse combo box to the "TabMagazzini" table returned with no filter. It
    ''' displays Descrizione and uses IDMagazzino as the selected value.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim myDsTabMagazzini As DataSet
        myDsTabMagazzini = SQL_DSTabMagazzini(Nothing)

        'carica i Magazzini in combo  cmbMagazzino
        cmbMagazzino.DataSource = myDsTabMagazzini.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Descrizione"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub

    Public Sub PopolaCmbListino()
        Dim bitAbilitato As Boolean
        bitAbilitato = True

        ' The Boolean is concatenated as the text "True", which makes the filter " AND abilitato =
        ' 'True'". SQL Server converts that string to bit 1, so only enabled price lists are
        ' loaded.
        Dim myDs As DataSet = ModSQL_TabListiniDescrizione.SQL_DSTabListiniDescrizione(" AND abilitato = '" & bitAbilitato & "'")
        'carica i Listini in combo  cmbListino
        cmbListino.DataSource = myDs.Tables("TabListiniDescrizione")
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"
    End Sub

    ''' <summary>
    ''' Loads every payment method ordered by description and binds it to cmbPagamento.
    ''' DataAdapter.Fill opens the closed connection and closes it again when it is done.
    ''' </summary>
    Public Sub PopolaModPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        cmd = New SqlCommand("SELECT * FROM TabModalitaPagamento Order by descrizione ", cn)
        da = New SqlDataAdapter(cmd)
        ds = New DataSet
        da.Fill(ds, "TabModalitaPagamento")
        cmbPagamento.DataSource = ds.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "Descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub

    ''' <summary>
    ''' Fills payment methods, price lists, warehouses and vehicle makes in that order. Inizializza
    ''' calls this routine before any other setup step.
    ''' </summary>
    Public Sub PopolaComboBox()
        PopolaModPagamenti()
        PopolaCmbListino()

        'V.3.0.1.1
        PopolaCmbMagazzino()

        '---------
        PopolaMarche()
    End Sub

End Class
