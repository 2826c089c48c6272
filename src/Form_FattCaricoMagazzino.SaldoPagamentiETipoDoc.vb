Imports System.ComponentModel
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms
Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the payment dialog to insert a deposit or a due instalment for the current document.
    ''' Any tipoPag other than "Scadenza" is treated as a deposit (Acconto). The checks run in
    ''' order, supplier first, then articles, then the outstanding amount, and each failure exits
    ''' before the dialog is created.
    ''' </summary>
    Sub AggiungiAccontoEScadenza(tipoPag As String)
        If VerificaInserimentoFornitore() = False Then Exit Sub

        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
            Exit Sub
        End If

        ' Reads the outstanding amount that RicalcolaSaldoPagamenti writes into txtDaSaldare. Only
        ' an exact zero blocks the insert, so a negative balance (overpaid) still lets the dialog
        ' open.
        If DbDecimal(txtDaSaldare.Text) = 0 Then
            MessageBoxAutoClose.Show(
                "Il documento risulta già saldato!" & vbCrLf &
                "Non è possibile aggiungere acconti o pagamenti" & vbCrLf & vbCrLf &
                "Per ulteriori modifiche è necessario modificare " & vbCrLf &
                "lo stato saldato dei pagamenti già inseriti.",
                "attenzione"
            )
            Exit Sub
        End If

        ' Setting Owner to this form ties the dialog to this window; it is shown modally at the
        ' end, after every field has been loaded.
        Dim Dlg_Pagamento As New Form_Pagamento With {
            .Owner = Me
        }
        Dlg_Pagamento.PopolaTipoPagamentoFattPA()
        ' Clears the payment type text after the combo is filled, so the user starts with no type
        ' selected.
        Dlg_Pagamento.cmbTipoPagamento.Text = Nothing

        Dim bitAcconto As Boolean
        ' A due date (Scadenza) locks the payment type combo, while a deposit leaves it editable.
        ' The local bitAcconto mirrors the dialog's flag because it is passed again to
        ' VisualizzaDati.
        If tipoPag = "Scadenza" Then
            Dlg_Pagamento.lblTipoPagamento.Text = "Scadenza"
            Dlg_Pagamento.bitAcconto = False
            Dlg_Pagamento.cmbTipoPagamento.Enabled = False
            bitAcconto = False
        Else
            Dlg_Pagamento.lblTipoPagamento.Text = "Acconto"
            Dlg_Pagamento.bitAcconto = True
            Dlg_Pagamento.cmbTipoPagamento.Enabled = True
            bitAcconto = True
        End If

        ' Zero for the payment ID, together with the "INSERIMENTO" mode below, tells the dialog it
        ' is creating a new payment. Dates, instalment and paid amounts also start empty or at
        ' zero.
        Dim intIDPagamento As Integer = 0
        Dim intIDFornitore As Integer = DbInteger(txtIDFornitore.Text)
        Dim strNomFornitore As String = Trim(txtNomInModifica.Text)
        Dim datDataIniPag As Date = Nothing
        Dim DatDataPagamento As Date = Nothing
        Dim decImportoRata As Decimal = 0
        Dim decImportoSaldato As Decimal = 0
        Dim bitSaldato As Boolean = False
        Dim bitUscita As Boolean = True

        ' Assigning Nothing to an Integer stores 0, so "no bank" and a bank ID of 0 reach the
        ' dialog as the same value.
        Dim intIDBancaNs As Integer
        If Len2(txtIDBancaNs.Text) = 0 Then
            intIDBancaNs = Nothing
        Else
            intIDBancaNs = DbInteger(txtIDBancaNs.Text)
        End If

        Dim strModPagamento As String = Nothing
        Dim intModPagamento As Integer
        Dim intIDContoGiro As Integer

        ' With no payment mode chosen, intModPagamento stays 0 and strModPagamento stays Nothing.
        ' Otherwise the selected value is also used to look up the mode's crediting text.
        If Len2(cmbPagamento.Text) = 0 Then
            intModPagamento = Nothing
        Else
            intModPagamento = cmbPagamento.SelectedValue
            strModPagamento = SQL_AccreditoIn_InTabModalitaPagamento(intModPagamento)
        End If

        ' The account is looked up from the payment mode and the bank ID as text. With no bank
        ' selected, CStr gives "0", not an empty string.
        intIDContoGiro = cl.IDContoPerModalitàPag(intModPagamento, CStr(intIDBancaNs))

        Dim strSecNumDoc As String
        If Not Len2(cmbNr2.Text) = 0 Then
            strSecNumDoc = Trim(cmbNr2.Text)
        Else
            strSecNumDoc = Nothing
        End If

        ' The document number is the main number followed directly by the secondary number, with
        ' no separator. For example "15" and "B" give "15B". When no secondary number is chosen,
        ' only the trimmed main number remains.
        Dim strNumDocumento As String = Trim(txtNumDoc.Text & strSecNumDoc)

        Dim intIDFattura As Integer
        If Len2(txtIDFattura.Text) = 0 Then
            intIDFattura = 0
        Else
            intIDFattura = DbInteger(txtIDFattura.Text)
        End If

        ' Stores the description in the form-level field strDescrizioneDocumento, so it stays
        ' available after this method. It is built from the document name, the supplier invoice
        ' number, the supplier name and the invoice date.
        strDescrizioneDocumento = strNomeDocumento & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")  - del " & DataPerDescrizione(dteDataFattura.Value)

        Dim datDataRegDoc As Date = dteDataRegDoc.Value.Date
        Dim DataSaldoDoc As Date?
        ' The empty date mask reads "  /  /", which is mapped to Nothing. Any other text is
        ' converted with ToNullableDate.
        If txtDataSaldoDoc.Text = "  /  /" Then
            DataSaldoDoc = Nothing
        Else
            DataSaldoDoc = ToNullableDate(txtDataSaldoDoc.Text)
        End If

        Dim datScadenzaPagamento As Date? = Nothing
        Dim bitIsScadenzaLibera As Boolean = False

        ' The three totals are read back from the text boxes with CDec, so they are the rounded,
        ' formatted values shown on screen. CDec raises an InvalidCastException if any of those
        ' boxes holds text that is not a number.
        Dlg_Pagamento.VisualizzaDati(
                       intIDPagamento,
                       intIDFattura,
                       intTipoDocumento,
                       strNomFornitore,
                       strDescrizioneDocumento,
                       datDataRegDoc,
                       strNumDocumento,
                       datDataIniPag,
                       decImportoRata,
                       intModPagamento,
                       intIDContoGiro,
                       DatDataPagamento,
                       strModPagamento,
                       bitAcconto,
                       CDec(txtTotImportoPagamento.Text), 'decImportoDaPagare,
                       "INSERIMENTO",
                       CDec(txtSaldato.Text), 'decsaldato,
                       CDec(txtDaSaldare.Text), 'decResiduo,
                       intIDFornitore,
                       decImportoSaldato,
                       bitSaldato,
                       bitUscita,
                       DataSaldoDoc,
                       intIDBancaNs,
                       "", 'intIDAbbinamento
                       Nothing, 'strNumero2
                       datScadenzaPagamento,
                       bitIsScadenzaLibera
                   )

        ' The instalment amount is made editable, and the initial instalment is computed only
        ' after VisualizzaDati has loaded the document total, paid and residual amounts.
        Dlg_Pagamento.txtImportoRata.ReadOnly = False

        Dlg_Pagamento.btnConfermaPagato.Text = "Inserisci"
        Dlg_Pagamento.CalcolaRataInizialePerInserimento()
        Dlg_Pagamento.ShowDialog()
        Dlg_Pagamento.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the payment summary from the rows of dgRatePagamenti and the document total
    ''' including VAT. It shows deposit, paid, outstanding and instalment totals, flags whether the
    ''' instalments match the total, and sets the settled state and its date. It finishes by calling
    ''' RicalcoloSaldoPagamentiNC.
    ''' </summary>
    Sub RicalcolaSaldoPagamenti()

        Dim tot As Decimal
        tot = DbDecimal(txtTotIvato.Text)

        Dim bitAcconto As Boolean
        Dim bitSaldato As Boolean
        Dim bitEntrata As Boolean

        Dim i As Integer
        Dim totAcconto As Decimal

        Dim totSaldatoEntrata As Decimal
        Dim totSaldatoUscita As Decimal
        Dim totResiduoEntrata As Decimal
        Dim totResiduoUscita As Decimal
        Dim totRataEntrata As Decimal
        Dim totRataUscita As Decimal

        Dim totSaldatoTot As Decimal
        Dim totResiduoTot As Decimal
        Dim totRataTot As Decimal

        ' Each row adds its paid amount to the deposit total when it is a deposit. Incoming and
        ' outgoing rows are then summed separately: paid rows add their paid amount, unpaid rows
        ' add their residue, and every row adds its instalment amount.
        For i = 0 To dgRatePagamenti.RowCount - 1 Step +1
            bitAcconto = dgRatePagamenti.Item("dgAcconto", i).Value
            bitSaldato = dgRatePagamenti.Item("dgSaldato", i).Value
            bitEntrata = dgRatePagamenti.Item("dgEntrata", i).Value
            Dim bitUscita As Boolean = dgRatePagamenti.Item("dgUscita", i).Value

            If bitAcconto = True Then
                totAcconto = totAcconto + dgRatePagamenti.Item("dgImportoSaldato", i).Value
            End If

            If bitEntrata = True Then

                If bitSaldato = True Then
                    totSaldatoEntrata = (totSaldatoEntrata + dgRatePagamenti.Item("dgImportoSaldato", i).Value)
                Else
                    totResiduoEntrata += dgRatePagamenti.Item("dgImportoResiduo", i).Value
                End If

                totRataEntrata += dgRatePagamenti.Item("dgImportoRata", i).Value
            End If


            If bitUscita = True Then
                If bitSaldato = True Then
                    totSaldatoUscita += dgRatePagamenti.Rows(i).Cells("dgImportoSaldato").Value
                Else
                    totResiduoUscita += dgRatePagamenti.Rows(i).Cells("dgImportoResiduo").Value
                End If

                totRataUscita += dgRatePagamenti.Rows(i).Cells("dgImportoRata").Value
            End If

            'calcola i totali tra saldato, residuo e rata
            If intTipoDocumento = 10 Then
                totSaldatoTot = totSaldatoUscita - totSaldatoEntrata
                totResiduoTot = totResiduoUscita - totResiduoEntrata
                totRataTot = totRataUscita - totRataEntrata
            ElseIf intTipoDocumento = 14 Then
                totSaldatoTot = totSaldatoEntrata - totSaldatoUscita
                totResiduoTot = totResiduoEntrata - totResiduoUscita
                totRataTot = totRataEntrata - totRataUscita
            End If

        Next

        ' The outstanding amount is always the document total minus the net paid amount, which
        ' replaces the residue summed from the rows. Example: type 10, total 1000, one paid
        ' outgoing deposit of 300 and one unpaid outgoing instalment of 700 give paid 300 and
        ' outstanding 700.
        totResiduoTot = tot - totSaldatoTot

        ' All five boxes use the decimals from SQL_intNumDecTotDoc. AggiungiAccontoEScadenza later
        ' reads txtTotImportoPagamento, txtSaldato and txtDaSaldare back as numbers.
        txtAcconto.Text = FormatNumber(totAcconto, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtTotImportoPagamento.Text = FormatNumber(tot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtSaldato.Text = FormatNumber(totSaldatoTot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtDaSaldare.Text = FormatNumber(totResiduoTot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtTotImportoRate.Text = FormatNumber(totRataTot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' Compares the displayed instalment total, converted back to a number, with the document
        ' total. A gap smaller than the displayed decimals counts as equal. In the example,
        ' instalments of 300 + 700 equal 1000, so the note is hidden and the text turns black. An
        ' excess shows in blue, a shortfall in red.
        If txtTotImportoRate.Text > tot Then
            lblNotaRate.Visible = True
            lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento" & vbCrLf &
                                   "Eccedenza: " & FormatNumber(totRataTot - tot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            lblNotaRate.ForeColor = Color.Blue
            txtTotImportoRate.ForeColor = Color.Blue
        ElseIf txtTotImportoRate.Text < tot Then
            lblNotaRate.Visible = True
            lblNotaRate.Text = "Tot. rate è inferiore al Tot. del documento" & vbCrLf &
                                           "Differenza: " & FormatNumber(tot - totRataTot, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            lblNotaRate.ForeColor = Color.Red
            txtTotImportoRate.ForeColor = Color.Red
        Else
            lblNotaRate.Text = Nothing
            lblNotaRate.Visible = False
            txtTotImportoRate.ForeColor = Color.Black
        End If

        ' Determina data saldo documento (ultima data pagamento) se ci sono righe
        If dgRatePagamenti.RowCount <> 0 Then
            ' The document counts as settled when nothing remains to pay, which includes an
            ' overpaid, negative balance. An existing settlement date is kept, and one is derived
            ' only when the masked box is empty.
            If totResiduoTot <= 0D Then
                opzDocSaldato.Checked = True
                panInfoPagDoc.BackColor = Color.LightGreen
                linkModDataSaldoDoc.Visible = True
                If MaskedDateIsEmpty(txtDataSaldoDoc) Then
                    ' imposta data massima dai pagamenti presenti
                    Dim maxD As Date = New Date(1900, 1, 1)
                    Dim trovato As Boolean = False
                    For Each row As DataGridViewRow In dgRatePagamenti.Rows
                        If row Is Nothing OrElse row.IsNewRow Then Continue For
                        If row.Cells("dgDataPagamento") Is Nothing Then Continue For
                        Dim d As Date? = ToNullableDate(row.Cells("dgDataPagamento").Value)
                        If d.HasValue AndAlso d.Value.Date > maxD Then
                            maxD = d.Value.Date
                            trovato = True
                        End If
                    Next
                    ' If no row has a usable date, the document is shown as not settled even
                    ' though nothing remains to pay, and the date box is reset to the empty mask.
                    If Not trovato Then
                        ' Vuoto se non trovata la data
                        opzDocSaldato.Checked = False
                        panInfoPagDoc.BackColor = Color.Salmon
                        linkModDataSaldoDoc.Visible = False
                        txtDataSaldoDoc.Text = "  /  /"
                    Else
                        txtDataSaldoDoc.Text = maxD.ToString("dd/MM/yyyy")
                    End If
                End If
            Else
                ' Any remaining balance clears the settled flag, turns the panel salmon, hides the
                ' link to change the date and empties the settlement date.
                opzDocSaldato.Checked = False
                panInfoPagDoc.BackColor = Color.Salmon
                linkModDataSaldoDoc.Visible = False
                txtDataSaldoDoc.Text = "  /  /"
            End If
        End If

        RicalcoloSaldoPagamentiNC()

    End Sub

    ''' <summary>
    ''' Prepares the form for the document type in intTipoDocumento. It makes sure the per-machine
    ''' article columns exist and applies the saved column visibility for that type. It caches the
    ''' grid column indices, sets up cost centres and fills the combos.
    ''' </summary>
    Sub SelezionaTipoDoc()

        txtIDTipoDoc.Text = intTipoDocumento
        ' The column names carry the suffix returned by GetHddID, so each machine has its own set
        ' of selection and entry columns in ARTICOLI.
        strCodHD = GetHddID()

        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD

        ' Only the selection column is checked. If it exists, all seven columns are assumed to
        ' exist and none is created.
        If verificaEsistColonnaInDB("ARTICOLI", Col_seleziona) = 0 Then
            CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")
        End If

        ' Type 10 reads its settings from the purchase invoice helpers. Both purchase price
        ' columns follow the single vis_prezzoAcquisto setting, and the size/colour and lot
        ' columns are shown only when their module is enabled.
        If intTipoDocumento = 10 Then

            opzInsPrzIvato.Checked = _MostraPrzIvatiInFattCarico()
            bitMostraGiacenza = _MostraColInFattAcq("vis_Giacenza")

            dgDettagli.Columns("CodArticolo").Visible = _MostraColInFattAcq("vis_CodArticolo")
            dgDettagli.Columns("categoria").Visible = _MostraColInFattAcq("vis_categoria")
            dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInFattAcq("vis_colUbicazioneMag")
            dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInFattAcq("vis_AliquotaIVA")
            dgDettagli.Columns("Sconto1").Visible = _MostraColInFattAcq("vis_Sconto1")
            dgDettagli.Columns("Sconto2").Visible = _MostraColInFattAcq("vis_Sconto2")
            dgDettagli.Columns("Sconto3").Visible = _MostraColInFattAcq("vis_Sconto3")

            ' This query has no company filter. The cost centre column's visibility set here is
            ' replaced later by the per-company check.
            If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
                dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInFattAcq("vis_CentroDiCosto")
            Else
                dgDettagli.Columns("CentroDiCosto").Visible = False
            End If

            dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInFattAcq("vis_TotaleImponibile")
            dgDettagli.Columns("TotaleImposta").Visible = _MostraColInFattAcq("vis_TotaleImposta")
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = _MostraColInFattAcq("vis_prezzoAcquisto")
            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = _MostraColInFattAcq("vis_prezzoAcquisto")
            dgDettagli.Columns("Magazzino").Visible = _MostraColInFattAcq("vis_Magazzino")

            If ModuloTaglieEColori = 1 Then
                dgDettagli.Columns("Colore").Visible = _MostraColInFattAcq("vis_TagliaColore")
                dgDettagli.Columns("Taglia").Visible = _MostraColInFattAcq("vis_TagliaColore")
            Else
                dgDettagli.Columns("Colore").Visible = False
                dgDettagli.Columns("Taglia").Visible = False
            End If

            dgDettagli.Columns("MovimentaMag").Visible = _MostraColInFattAcq("vis_ScaricaMagazzino")
            dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza

            If _GestLottiSeriali() = True Then
                dgDettagli.Columns("SerialeLotto").Visible = _MostraColInFattAcq("vis_SerialeLotto")
                dgDettagli.Columns("DataScadLotto").Visible = _MostraColInFattAcq("vis_DataScadLotto")
                dgDettagli.Columns("DataProdLotto").Visible = _MostraColInFattAcq("vis_DataProdLotto")
            Else
                dgDettagli.Columns("SerialeLotto").Visible = False
                dgDettagli.Columns("DataScadLotto").Visible = False
                dgDettagli.Columns("DataProdLotto").Visible = False
            End If

        ElseIf intTipoDocumento = 15 Or intTipoDocumento = 21 Then

            opzInsPrzIvato.Checked = _MostraPrezziIvatiInDoc(15)
            bitMostraGiacenza = _MostraColonna("vis_Giacenza", "15")

            dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColonna("vis_colUbicazioneMag", "15")
            dgDettagli.Columns("CodArticolo").Visible = _MostraColonna("vis_CodArticolo", "15")
            dgDettagli.Columns("categoria").Visible = _MostraColonna("vis_categoria", "15")
            dgDettagli.Columns("AliquotaIVA").Visible = _MostraColonna("vis_AliquotaIVA", "15")
            dgDettagli.Columns("Sconto1").Visible = _MostraColonna("vis_Sconto1", "15")
            dgDettagli.Columns("Sconto2").Visible = _MostraColonna("vis_Sconto2", "15")
            dgDettagli.Columns("Sconto3").Visible = _MostraColonna("vis_Sconto3", "15")

            If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
                dgDettagli.Columns("CentroDiCosto").Visible = _MostraColonna("vis_CentroDiCosto", "15")
            Else
                dgDettagli.Columns("CentroDiCosto").Visible = False
            End If

            dgDettagli.Columns("TotaleImponibile").Visible = _MostraColonna("vis_TotaleImponibile", "15")
            dgDettagli.Columns("TotaleImposta").Visible = _MostraColonna("vis_TotaleImposta", "15")
            dgDettagli.Columns("Magazzino").Visible = _MostraColonna("vis_Magazzino", "15")

            If ModuloTaglieEColori = 1 Then
                dgDettagli.Columns("Colore").Visible = _MostraColonna("vis_TagliaColore", "15")
                dgDettagli.Columns("Taglia").Visible = _MostraColonna("vis_TagliaColore", "15")
            Else
                dgDettagli.Columns("Colore").Visible = False
                dgDettagli.Columns("Taglia").Visible = False
            End If

            dgDettagli.Columns("MovimentaMag").Visible = _MostraColonna("vis_ScaricaMagazzino", "15")
            dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza

            If _GestLottiSeriali() = True Then
                dgDettagli.Columns("SerialeLotto").Visible = _MostraColonna("vis_SerialeLotto", "15")
                dgDettagli.Columns("DataScadLotto").Visible = _MostraColonna("vis_DataScadLotto", "15")
                dgDettagli.Columns("DataProdLotto").Visible = _MostraColonna("vis_DataProdLotto", "15")
            Else
                dgDettagli.Columns("SerialeLotto").Visible = False
                dgDettagli.Columns("DataScadLotto").Visible = False
                dgDettagli.Columns("DataProdLotto").Visible = False
            End If

            lblNumFattForn.Visible = False
            txtNumFatt.Visible = False

            dteDataFattura.Visible = True
            lblDataFattura.Visible = True

            grp_InsLiberoPag.Visible = False
            btnInsModPagDaElenco.Visible = False
            NascondiGrpPagamenti()
            PanTotaliRate.Visible = False
            TabControl1.TabPages.Remove(TabPageDocInclusi)

            opzAggPrzForn.Checked = False

            ' Type 21 keeps the type 15 layout but renames the labels for a generic contact
            ' instead of a supplier.
            If intTipoDocumento = 21 Then
                LabelNominativo.Text = "Nominativo"
                lblNumFattForn.Text = "N° Fatt. "
                LabelDatiFornitore.Text = "Dati Nominativo"
                lnkAggiornaDatiIntestatario.Text = "Apri Scheda Nominativo"
            End If

        End If

        ' The document name is also used by AggiungiAccontoEScadenza to build the payment
        ' description, so it must be set before payments are added.
        strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)

        Me.Text = My.Application.Info.Title & " - " & strNomeDocumento & " - Anno:" & VariabiliGlobali.DataNow().Year
        ' Caches the grid column indices in form fields by column name.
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
        ncol_Giacenza = FnumCol(dgDettagli, "Giacenza")
        ncol_Taglia = FnumCol(dgDettagli, "Taglia")
        ncol_Colore = FnumCol(dgDettagli, "Colore")
        ncol_IDTaglia = FnumCol(dgDettagli, "IDTaglia")
        ncol_IDColore = FnumCol(dgDettagli, "IDColore")
        nCol_DataProdLotto = FnumCol(dgDettagli, "DataProdLotto")
        ncol_CentroDiCosto = FnumCol(dgDettagli, "CentroDiCosto")
        ncol_IDCentroDiCosto = FnumCol(dgDettagli, "IDCentroDiCosto")

        ' Called after the column indices are cached and before the cost centre check.
        SelezionaIvatoNonIvato()

        ' Filters the parameters by the current company. When cost centres are enabled, the column
        ' is forced visible regardless of the vis_CentroDiCosto setting. When they are disabled,
        ' the column and all cost centre controls are hidden.
        If cl.sqlScalar_bit(
                "SELECT CentriDiCosto FROM TAB_PARAMETRI " &
                "WHERE IDAzienda = " & intIDAziendaCorrente) Then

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

        ' The combos are filled while bitAvviaFiltro is False and the flag is set back to True
        ' afterwards, so it reads False during any event these fills raise.
        bitAvviaFiltro = False
        PopolaModPagamenti()
        PopolaNotePièDiPagina()
        PopolaCmbMagazzino()
        PopolaNumSecondaria()
        bitAvviaFiltro = True

    End Sub

End Class
