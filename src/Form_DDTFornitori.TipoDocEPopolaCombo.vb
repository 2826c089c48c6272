Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form up for the document type in intIDTipoDoc. The price list controls are hidden
    ''' first so that only type 17 shows them again. The type is kept in intTipoDocumento and echoed
    ''' into txtIDTipoDoc for other code to read.
    ''' </summary>
    Public Sub TipoDoc(ByVal intIDTipoDoc As Integer)
        lblListino.Visible = False
        cmbListino.Visible = False
        intTipoDocumento = intIDTipoDoc
        txtIDTipoDoc.Text = intTipoDocumento

        '-------------- mod impostazione colonne extra
        strCodHD = GetHddID()
        ' The working column names get the value from GetHddID as a suffix, so each machine gets
        ' its own selection, quantity, price and discount columns in ARTICOLI. For example, a
        ' suffix of X makes "_InsQtàX".
        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD

        ' Only the selection column is checked. If it exists, all seven are taken to exist,
        ' because they are only ever created together here. A half-created set would not be
        ' repaired.
        If verificaEsistColonnaInDB("ARTICOLI", Col_seleziona) = 0 Then
            CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")
        End If

        ' Type 11 reads each column's visibility through _MostraColInFattAcq. Type 17 reads the
        ' same keys through _MostraColonna with "17". Any other type leaves the designer's
        ' visibility for these columns unchanged.
        If intIDTipoDoc = 11 Then
            ' Dettagli " Documento con prezzi ivati
            opzInsPrzIvato.Checked = _MostraPrezziIvatiInDoc(11)

            ' 16/01/2022
            bitMostraGiacenza = _MostraColInFattAcq("vis_Giacenza") 'mod 06/01/2022

            ' verifica la visibilità delle colonne
            dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInFattAcq("vis_colUbicazioneMag")
            dgDettagli.Columns("CodArticolo").Visible = _MostraColInFattAcq("vis_CodArticolo")
            dgDettagli.Columns("categoria").Visible = _MostraColInFattAcq("vis_categoria")
            dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInFattAcq("vis_AliquotaIVA")
            dgDettagli.Columns("Sconto1").Visible = _MostraColInFattAcq("vis_Sconto1")
            dgDettagli.Columns("Sconto2").Visible = _MostraColInFattAcq("vis_Sconto2")
            dgDettagli.Columns("Sconto3").Visible = _MostraColInFattAcq("vis_Sconto3")
            ' This global CentriDiCosto check is not filtered by company. The company-filtered
            ' check further down overwrites the CentroDiCosto column visibility set here in every
            ' case.
            If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
                dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInFattAcq("vis_CentroDiCosto")
            Else
                dgDettagli.Columns("CentroDiCosto").Visible = False
            End If
            dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInFattAcq("vis_TotaleImponibile")
            dgDettagli.Columns("TotaleImposta").Visible = _MostraColInFattAcq("vis_TotaleImposta")
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = _MostraColInFattAcq("vis_prezzoAcquisto")
            ' The net and VAT-inclusive purchase price columns share the single vis_prezzoAcquisto
            ' setting, so they are always shown or hidden together.
            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = _MostraColInFattAcq("vis_prezzoAcquisto")
            dgDettagli.Columns("Magazzino").Visible = _MostraColInFattAcq("vis_Magazzino")
            ' Size and colour columns appear only when the ModuloTaglieEColori module flag equals
            ' 1. Otherwise they are forced hidden whatever the saved setting says.
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgDettagli.Columns("Colore").Visible = _MostraColInFattAcq("vis_TagliaColore")
                dgDettagli.Columns("Taglia").Visible = _MostraColInFattAcq("vis_TagliaColore")
            Else
                dgDettagli.Columns("Colore").Visible = False
                dgDettagli.Columns("Taglia").Visible = False
            End If
            dgDettagli.Columns("MovimentaMag").Visible = _MostraColInFattAcq("vis_ScaricaMagazzino")
            dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza 'mod 06/01/2022

            ' Lot, serial and lot date columns depend on lot management being on. With it off they
            ' stay hidden even if their vis_ keys are true.
            If _GestLottiSeriali() Then
                dgDettagli.Columns("SerialeLotto").Visible = _MostraColInFattAcq("vis_SerialeLotto")
                dgDettagli.Columns("DataScadLotto").Visible = _MostraColInFattAcq("vis_DataScadLotto")
                dgDettagli.Columns("DataProdLotto").Visible = _MostraColInFattAcq("vis_DataProdLotto")
            Else
                dgDettagli.Columns("SerialeLotto").Visible = False
                dgDettagli.Columns("DataScadLotto").Visible = False
                dgDettagli.Columns("DataProdLotto").Visible = False
            End If

        ElseIf intIDTipoDoc = 17 Then
            lblListino.Visible = True
            cmbListino.Visible = True
            ' Only type 17 fills the price list combo. The other types leave it hidden and
            ' unbound.
            PopolaCmbListino()

            ' Dettagli " Documento con prezzi ivati
            opzInsPrzIvato.Checked = _MostraPrezziIvatiInDoc(17)

            ' CStr(17) and the "17" literal used below give the same key, so all type 17 settings
            ' come from one place.
            bitMostraGiacenza = _MostraColonna("vis_Giacenza", CStr(17)) 'mod 06/01/2022
            ' verifica la visibilità delle colonne
            dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColonna("vis_colUbicazioneMag", "17")
            dgDettagli.Columns("CodArticolo").Visible = _MostraColonna("vis_CodArticolo", "17")
            dgDettagli.Columns("categoria").Visible = _MostraColonna("vis_categoria", "17")
            dgDettagli.Columns("AliquotaIVA").Visible = _MostraColonna("vis_AliquotaIVA", "17")
            dgDettagli.Columns("Sconto1").Visible = _MostraColonna("vis_Sconto1", "17")
            dgDettagli.Columns("Sconto2").Visible = _MostraColonna("vis_Sconto2", "17")
            dgDettagli.Columns("Sconto3").Visible = _MostraColonna("vis_Sconto3", "17")
            If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
                dgDettagli.Columns("CentroDiCosto").Visible = _MostraColonna("vis_CentroDiCosto", "17")
            Else
                dgDettagli.Columns("CentroDiCosto").Visible = False
            End If
            dgDettagli.Columns("TotaleImponibile").Visible = _MostraColonna("vis_TotaleImponibile", "17")
            dgDettagli.Columns("TotaleImposta").Visible = _MostraColonna("vis_TotaleImposta", "17")
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = _MostraColonna("vis_prezzoAcquisto", "17")
            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = _MostraColonna("vis_prezzoAcquisto", "17")
            dgDettagli.Columns("Magazzino").Visible = _MostraColonna("vis_Magazzino", "17")
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgDettagli.Columns("Colore").Visible = _MostraColonna("vis_TagliaColore", "17")
                dgDettagli.Columns("Taglia").Visible = _MostraColonna("vis_TagliaColore", "17")
            Else
                dgDettagli.Columns("Colore").Visible = False
                dgDettagli.Columns("Taglia").Visible = False
            End If
            dgDettagli.Columns("MovimentaMag").Visible = _MostraColonna("vis_ScaricaMagazzino", "17")
            dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza 'mod 06/01/2022

            If _GestLottiSeriali() Then
                dgDettagli.Columns("SerialeLotto").Visible = _MostraColonna("vis_SerialeLotto", "17")
                dgDettagli.Columns("DataScadLotto").Visible = _MostraColonna("vis_DataScadLotto", "17")
                dgDettagli.Columns("DataProdLotto").Visible = _MostraColonna("vis_DataProdLotto", "17")
            Else
                dgDettagli.Columns("SerialeLotto").Visible = False
                dgDettagli.Columns("DataScadLotto").Visible = False
                dgDettagli.Columns("DataProdLotto").Visible = False
            End If

            ' For type 17 the header texts are relabelled to refer to the customer. The separate
            ' DDT number and date fields are hidden, and the included-documents and shipping tabs
            ' are taken off the tab control.
            lnkAggiornaDatiIntestatario.Text = "Aggiorna i dati del Cliente"
            lbl_IIntestazioneSKIndirizzi.Text = "Dati Cliente"
            lblNomeINtestatario.Text = "Nominativo Cliente"
            txtNumDDT.Visible = False
            lblNumDDT.Visible = False
            dteDataDDT.Visible = False
            lblDataDDT.Visible = False
            ' Remove the "Raggruppa Al DDT" tab
            TabControl1.TabPages.Remove(TabPageDocInclusi)
            'Remove the Spedizioni tab
            TabControl1.TabPages.Remove(TabPageSpedizioni)

        End If
        strNomeDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
        ' The window title puts the program title, the document description and the current year
        ' from DataNow together.
        Me.Text = My.Application.Info.Title & " - " & strNomeDocumento & " - Anno:" & DataNow.Year


        ' Each nCol_ field caches a dgDettagli column index found by name through FnumCol. Cells
        ' can then be reached by index without repeating the name lookups.
        nCol_NumDoc = FnumCol(dgDettagli, "NumDoc")
        nCol_categoria = FnumCol(dgDettagli, "categoria")
        nCol_CodArticolo = FnumCol(dgDettagli, "CodArticolo")
        nCol_Descrizione = FnumCol(dgDettagli, "Descrizione")
        nCol_UnitàM = FnumCol(dgDettagli, "UnitàM")
        nCol_AliquotaIVA = FnumCol(dgDettagli, "AliquotaIVA")
        nCol_Quantità = FnumCol(dgDettagli, "Quantità")
        nCol_PrzUnit4dec = FnumCol(dgDettagli, "PrzUnit4dec")
        ncol_PrzIvaEscl = FnumCol(dgDettagli, "PrzIvaEscl")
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

        nCol_Magazzino = FnumCol(dgDettagli, "Magazzino")
        nCol_IDTipoConto = FnumCol(dgDettagli, "IDTipoConto")
        ncol_TipoConto = FnumCol(dgDettagli, "colTipoConto")

        nCol_IDDocIncluso = FnumCol(dgDettagli, "IDDocIncluso")
        nCol_IDTipoDocIncluso = FnumCol(dgDettagli, "IDTipoDocIncluso")

        nCol_CaricaMagazzino = FnumCol(dgDettagli, "MovimentaMag")
        nCol_SerialeLotto = FnumCol(dgDettagli, "SerialeLotto")
        ncol_DataScadLotto = FnumCol(dgDettagli, "DataScadLotto")
        nCol_IDTipologiaArt = FnumCol(dgDettagli, "IDTipologiaArt")
        ncol_Giacenza = FnumCol(dgDettagli, "Giacenza") 'mod 06/01/2022
        nCol_DataProdLotto = FnumCol(dgDettagli, "DataProdLotto")

        ncol_Taglia = FnumCol(dgDettagli, "Taglia")
        ncol_Colore = FnumCol(dgDettagli, "Colore")
        ncol_IDTaglia = FnumCol(dgDettagli, "IDTaglia")
        ncol_IDColore = FnumCol(dgDettagli, "IDColore")

        ncol_CentroDiCosto = FnumCol(dgDettagli, "CentroDiCosto")
        ncol_IDCentroDiCosto = FnumCol(dgDettagli, "IDCentroDiCosto")

        ' The company-filtered CentriDiCosto parameter finally decides the cost-centre UI. When it
        ' is true the grid column is shown whatever vis_CentroDiCosto said, and the cost-centre
        ' combo is filled. When it is false the column and all the related controls are hidden.
        If VariabiliGlobali.cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI WHERE IDAzienda ='" & intIDAziendaCorrente & "'") = True Then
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

        SelezionaIvatoNonIvato()


        ' bitAvviaFiltro stays False while the combos are bound. Any handler that tests it can
        ' then ignore the selection changes caused by data binding. It goes back to True only
        ' after the last combo is filled.
        bitAvviaFiltro = False


        PopolaModPagamenti()
        PopolaNotePièDiPagina()
        PopolaCmbMagazzino()
        PopolaNumSecondaria()
        PopolaCmbAMezzo()
        PopolaCmbCausale()
        PopolaCmbPorto()
        PopolaCmbVettore()
        PopolaCmbAspetto()

        bitAvviaFiltro = True
    End Sub

    ''' <summary>
    ''' Applies the fixed layout, the saved colours, the number formats and the saved column
    ''' positions to the detail grid.
    ''' </summary>
    Private Sub SetUpDataGridView()

        ''Set up the DataGridView
        With dgDettagli
            Dim BackColor As System.Drawing.Color
            Dim Color_bck As String

            .ColumnHeadersHeight = 30

            .MultiSelect = False

            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            ' The colours are stored as a string holding a signed ARGB integer. CInt turns it into
            ' the value that Color.FromArgb expects, so a non-numeric setting throws here.
            Color_bck = _BackColorDgDettagli("ColRIgheDgDettagli")
            BackColor = System.Drawing.Color.FromArgb(CInt(Color_bck))
            .RowsDefaultCellStyle.BackColor = BackColor
            Color_bck = _BackColorDgDettagli("ColSfondoDGDettagli")
            BackColor = System.Drawing.Color.FromArgb(CInt(Color_bck))
            .BackgroundColor = BackColor

            ' The formats are built as "N" plus a decimal count. For example, SQL_intNumDecPrz
            ' returning 2 gives "N2", so 1234.5 shows as 1,234.50 with the current culture's
            ' separators.
            Quantità.DefaultCellStyle.Format = "N" & SQL_intNumDecQta()
            PrzIvaEscl.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            PrzIvaIncl.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()

            Importo.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ImportoIvato.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            TotaleImponibile.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ' The tax total column always uses eight decimals, independent of the price decimals
            ' setting.
            TotaleImposta.DefaultCellStyle.Format = "N" & 8
            Importo.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ImportoIvato.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()


            ' Rows grow with wrapped text only when the saved auto-size option is on. Otherwise
            ' the grid's existing row sizing and wrap mode are kept.
            If _ReadAutoSizeRows() Then
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End If

            ' The column order saved under "dgDettagli" is applied last, after the formats and
            ' colours are in place.
            AggiornaPosizioneColonne("dgDettagli")
        End With

    End Sub

    ''' <summary>
    ''' Resets the whole form to an empty new document dated today. It clears the header, the detail
    ''' grid, totals, shipping, recipient, payment and attachments, and restores the defaults.
    ''' </summary>
    Public Sub PulisciCampi()
        'Parametri del documento

        cmbSelSconto.SelectedIndex = 0

        ' The price list is set to value 1 before bitAvviaFiltro is lowered. Any handler reacting
        ' to this change still sees the flag as it was before the call.
        cmbListino.SelectedValue = 1
        bitAvviaFiltro = False


        ' The option to update supplier purchase prices starts from the saved automatic setting,
        ' not from a fixed value.
        opzAggPrzForn.Checked = _bitImpostaPrzAcqAutomatic()

        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing

        txtFocusSu.Text = Nothing

        cmbCentriDiCosto.Text = Nothing

        opzMovimentaMagazzino.Checked = True

        lblMsgBarcode.Visible = False


        ' The document ID goes back to 0 and is mirrored into txtIDBolla, so the form no longer
        ' refers to a previously loaded document.
        intIDBollaAcq = 0
        txtIDBolla.Text = intIDBollaAcq
        txtIDFornitore.Text = Nothing
        txtNomInModifica.Text = Nothing
        txtNumDDT.Text = Nothing
        txtNumDoc.Text = Nothing
        cmbNr2.Text = Nothing
        ' Only the date part of DataNow is kept. The same value fills the registration date, the
        ' DDT date and intAnnoDocumento.
        DataDocumento = DataNow.Date
        dteDataRegDoc.Text = DataDocumento
        dteDataDDT.Text = DataDocumento

        intAnnoDocumento = DbInteger(DataDocumento.Year)

        'Dettaglio Documento
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        txtBarcode.Text = Nothing
        txtDescrArticolo.Text = Nothing
        ' The quantity box starts at 1, so an article can be added without typing a quantity.
        txtQta.Text = "1"
        txtPrezzo.Text = Nothing
        dgDettagli.Rows.Clear()

        ' The three document totals show zero with the decimal count set for document totals. For
        ' example, 2 decimals gives "0.00" in the current culture.
        txtTotImponibile.Text = FormatNumber(0, SQL_intNumDecTotDoc())
        txtTotIVA.Text = FormatNumber(0, SQL_intNumDecTotDoc())
        txtTotIvato.Text = FormatNumber(0, SQL_intNumDecTotDoc())

        'Spese Incasso/trasporto/ecc
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)
        txtImportoSpese.Text = FormatNumber(0, 2)

        'Sconto in Chiusura
        txtScontoTot.Text = FormatNumber(0, 1)

        'Dati Trasporto
        cmbAMezzo.Text = Nothing
        cmbCausale.Text = Nothing
        cmbPorto.Text = Nothing
        cmbVettore.Text = Nothing
        cmbAspetto.Text = Nothing
        txtNumColli.Text = Nothing
        txtPeso.Text = Nothing
        txtOraTrasporto.Text = Nothing
        cmbCausale.Text = Nothing

        'Pagamento
        txtNoteGeneriche.Text = Nothing
        cmbNotePieDiPagina.Text = Nothing
        'Destinatario
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtRagSoc_D.Text = Nothing
        txtIndirizzo_D.Text = Nothing
        txtCittà_D.Text = Nothing
        txtProvincia_D.Text = Nothing
        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing
        txtCF_D.Text = Nothing
        Dim StrDescrStato As String
        ' The recipient country defaults to the description found for ISO code IT. Trim removes
        ' any padding the stored description has.
        StrDescrStato = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
        cmbNazione_D.Text = StrDescrStato

        'Pagamento
        cmbPagamento.Text = Nothing
        txtSaldato.Text = FormatNumber(0, 2)
        txtDaSaldare.Text = FormatNumber(0, 2)
        txtTotImportoPagamento.Text = FormatNumber(0, 2)

        'pannello quantità 
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(0, SQL_intNumDecQta())

        'Documenti Inclusi
        dgDocInclusi.Rows.Clear()
        lnkAggiornaDatiIntestatario.Visible = False

        'Mod Allegati
        dgDocInclusi.Rows.Clear()
        dgFileAllegati.Rows.Clear()
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")

        ' Filtering is switched back on only after every field has been reset, so the resets above
        ' are not handled as user edits.
        bitAvviaFiltro = True

        lblUtente.Text = "Documento salvato da:"

    End Sub


    ''' <summary>
    ''' Binds the cost-centre combo to the TabRifCodici rows whose Oggetto is 'CentriCosto'. Each
    ''' row shows its description and SelectedValue returns its ID.
    ''' </summary>
    Public Sub PopolaCentroDiCosto()
        Dim StrSql As String
        Dim DsCentriCosto As DataSet

        StrSql = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"
        DsCentriCosto = cl._DataSet(StrSql, "TabRifCodici")
        cmbCentriDiCosto.DataSource = DsCentriCosto.Tables("TabRifCodici")
        cmbCentriDiCosto.DisplayMember = "Descrizione"
        cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Warehouses are listed in IDMagazzino order, not by name, so the first entry is the lowest
    ''' ID.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim StrSQL As String
        Dim CardVettore As New DataSet
        StrSQL = "SELECT Magazzino, IDMagazzino FROM TabMagazzini ORDER BY IDMagazzino"
        CardVettore = cl._DataSet(StrSQL, "TabMagazzini")
        cmbMagazzino.DataSource = CardVettore.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"

    End Sub

    ''' <summary>
    ''' Each Popola method below follows the same pattern. It loads a table into a new DataSet and
    ''' binds the combo to it. Setting DisplayMember and ValueMember makes the combo show the
    ''' description while SelectedValue returns the key. Calling a method again replaces the earlier
    ''' list.
    ''' </summary>
    Public Sub PopolaModPagamenti()
        Dim StrSQL As String
        Dim DsModellodefault As New DataSet
        StrSQL = "SELECT Descrizione, IDModPagamento FROM TabModalitaPagamento ORDER BY Descrizione"
        DsModellodefault = cl._DataSet(StrSQL, "TabModalitaPagamento")
        cmbPagamento.DataSource = DsModellodefault.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "Descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"

    End Sub

    Public Sub PopolaNotePièDiPagina()
        Dim strSQL As String
        Dim DsNoteInfoPagamento As New DataSet
        strSQL = "SELECT VociNotePieDiPagina, IDNotePieDiagina FROM TabNotePieDiPagina ORDER BY VociNotePieDiPagina"
        DsNoteInfoPagamento = cl._DataSet(strSQL, "TabNotePieDiPagina")
        cmbNotePieDiPagina.DataSource = DsNoteInfoPagamento.Tables("TabNotePieDiPagina")
        cmbNotePieDiPagina.DisplayMember = "VociNotePieDiPagina"
        cmbNotePieDiPagina.ValueMember = "IDNotePieDiagina"

    End Sub

    ''' <summary>
    ''' The secondary numbering series are bound to cmbNr2. PulisciCampi clears only its text, not
    ''' this list.
    ''' </summary>
    Public Sub PopolaNumSecondaria()
        Dim strSQL As String
        Dim DsNumSec As New DataSet
        strSQL = "SELECT Descrizione, IDNumSec FROM TabNumerazioneSec ORDER BY Descrizione"
        DsNumSec = cl._DataSet(strSQL, "TabNumerazioneSec")
        cmbNr2.DataSource = DsNumSec.Tables("TabNumerazioneSec")
        cmbNr2.DisplayMember = "Descrizione"
        cmbNr2.ValueMember = "IDNumSec"

    End Sub

    ''' <summary>
    ''' The transport-related helpers are called with Nothing, and the combo binds to the table name
    ''' each DataSet returns. If the table name differs, the DataSource would be Nothing and the
    ''' combo would stay empty.
    ''' </summary>
    Public Sub PopolaCmbAMezzo()
        Dim DsAMezzo As DataSet = SQL_DSTabAMezzo(Nothing)
        cmbAMezzo.DataSource = DsAMezzo.Tables("TabeAmezzo")
        cmbAMezzo.DisplayMember = "Descrizione"
        cmbAMezzo.ValueMember = "IDAmezzo"
    End Sub

    Public Sub PopolaCmbCausale()
        Dim DsCausale As DataSet = SQL_DSTabCausaleTrasporto(Nothing)
        cmbCausale.DataSource = DsCausale.Tables("TabCausaleTrasporto")
        cmbCausale.DisplayMember = "CausaleTrasporto"
        cmbCausale.ValueMember = "IDCausale"
    End Sub

    Public Sub PopolaCmbPorto()
        Dim DsPorto As DataSet = SQL_DSTAbePorto(Nothing)
        cmbPorto.DataSource = DsPorto.Tables("TAbePorto")
        cmbPorto.DisplayMember = "Descrizione"
        cmbPorto.ValueMember = "IDporto"
    End Sub

    Public Sub PopolaCmbVettore()
        Dim StrSQL As String
        Dim DSCardVettor As New DataSet
        ' Only contacts that are not disabled and have TipoContatto '4' are offered as carriers,
        ' sorted by name.
        StrSQL = "Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitDisabilita = 'false' AND TipoContatto = '4' Order by DescrizioneNominativo"
        DSCardVettor = cl._DataSet(StrSQL, "ANAGRAFICA")
        cmbVettore.DataSource = DSCardVettor.Tables("ANAGRAFICA")
        cmbVettore.DisplayMember = "DescrizioneNominativo"
        cmbVettore.ValueMember = "IDAnagrafica"
    End Sub
    Public Sub PopolaCmbAspetto()
        Dim DSAspetto As DataSet = SQL_DSTabAspettoBeni(Nothing)
        cmbAspetto.DataSource = DSAspetto.Tables("TabAspettoBeni")
        cmbAspetto.DisplayMember = "AspettoBeni"
        cmbAspetto.ValueMember = "IDAspettoBeni"
    End Sub

    ''' <summary>
    ''' Filters the keys typed into the quantity box so that it holds digits and at most one comma
    ''' and one minus sign. The character is replaced rather than the event being marked handled.
    ''' </summary>
    Private Sub txtQta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQta.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Codes below 48 are blocked except 24, backspace (8), comma (44), minus (45) and period
        ' (46). Any code above 57 is blocked, so letters never pass.
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        ' A typed period becomes a comma, so both keys enter the same decimal separator. The check
        ' on the next line then covers both.
        If e.KeyChar = "." Then KeyAscii = 44

        ' A second separator is dropped. For example, with "1,5" in the box a typed "." becomes
        ' 44, finds the existing comma and ends up as 0.
        If KeyAscii = 44 And txtQta.Text.IndexOf(",") >= 0 Then
            KeyAscii = 0
        End If
        ' A second minus is dropped the same way. The first minus is accepted at any cursor
        ' position, not only at the start.
        If KeyAscii = 45 And txtQta.Text.IndexOf("-") >= 0 Then
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
    End Sub

    ''' <summary>
    ''' On focus, the VAT-inclusive price box is passed to VariabiliGlobali.YellowColor.
    ''' </summary>
    Private Sub txtPrezzoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.GotFocus
        VariabiliGlobali.YellowColor(txtPrezzoIvato)
    End Sub

End Class
