' Handles the detail grid and the payment-instalment grid of the goods-receipt invoice form.
' Double-clicking a detail cell opens the dialog for that column (article, serial/lot, VAT rate,
' cost centre, account type, warehouse) and passes it the row index. When the warehouse changes,
' ModificaMagazzinoInDg or the handler recomputes the row's stock. InserisciRateInCollection
' rebuilds the instalment rows from the chosen payment terms, and InserisciRateInDataGrid fills
' each row. ApriFormGestPagamento edits one instalment. Both paths end by calling
' RicalcolaSaldoPagamenti so the paid and outstanding totals stay in step with the grid.
Imports System.Data.SqlClient

Imports DGVPrinterHelper
Imports ClosedXML.Excel
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Microsoft.ReportingServices.Interfaces
Imports System.Web
Imports System.Web.UI
Imports System.IO.Ports
Imports System.Net.Mime.MediaTypeNames
Imports System.Net.Sockets
Imports Newtonsoft.Json
Imports System.Drawing

Partial Public Class Form_FattCaricoMagazzino
    Inherits Form

    ''' <summary>
    ''' Dispatches on the clicked column index, comparing it with the form's column-index fields.
    ''' Each branch opens a modal dialog and hands it the row number so the dialog can write back
    ''' into the same row. Any exception is shown in a message box and clears bitmodificaInRiga.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        ' selezione riga articoli
        Try
            ' An empty grid has no CurrentCell, so the handler stops before reading it.
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            Dim Cella As DataGridViewCell = dgDettagli.CurrentCell
            Dim NumCol As Integer = Cella.ColumnIndex
            ' The article column index is looked up by name through FnumCol, while the other
            ' branches use stored index fields.
            Dim NumColArticolo As Integer = FnumCol(dgDettagli, "col_ModArticolo")
            Dim NumRiga As Integer = Cella.RowIndex
            '   ******** gestione apri form inserimento articoli da pulsante (Apri...) nella colonna  ARticolo ************
            If NumCol = NumColArticolo Then
                Dim intIDarticolo As Integer = dgDettagli(nCol_IDarticolo, NumRiga).Value
                ' A row with article id 0 has no article to open, so nothing happens.
                If intIDarticolo <> 0 Then
                    ' The current row is remembered so the selection can be restored after the
                    ' dialog closes.
                    Dim NumRigaDg As Integer = dgDettagli.CurrentRow.Index
                    ' verica se l'articolo esiste
                    Dim strNewSql As String = "SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = " & intIDarticolo
                    ' The article may have been deleted since the row was loaded; if the count is
                    ' 0 the user is warned and no dialog opens.
                    If cl._sqlScalar_int(strNewSql, Nothing) > 0 Then

                        Dim frmNewArticolo As New Form_Articoli
                        ' The privilege check uses code 3 for the connected user; without it the
                        ' handler exits silently.
                        If Not verificaPrivilegi(3, intIDUtenteConnesso) Then Exit Sub
                        frmNewArticolo.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                        frmNewArticolo.Owner = Me
                        ' evita apertura form filtrato
                        frmNewArticolo.AttivaFiltroInCmb = 0
                        frmNewArticolo.PopolaComboBox()
                        'valorizza filtro
                        frmNewArticolo.AttivaFiltroInCmb = 1
                        frmNewArticolo.FIltraArticolo(intIDarticolo)

                        ' apertura form articolo
                        frmNewArticolo.MOdalitaMOdificaInDocumento()
                        frmNewArticolo.ShowDialog()
                        ' Closing the article dialog ends any in-row edit state.
                        bitmodificaInRiga = False
                    Else
                        MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
                        Exit Sub
                    End If
                    ' Row 0 is deselected before the remembered row is selected, so the highlight
                    ' moves back to the edited line.
                    dgDettagli.Rows(0).Selected = False
                    dgDettagli.Rows(NumRigaDg).Selected = True
                End If
            End If

            ' The serial/lot dialog opens only for articles whose typology value is 2 or 3; other
            ' typologies ignore the double-click.
            If NumCol = nCol_SerialeLotto Then
                Dim intIDarticolo As Integer
                Dim intIDTipologiaArt As Integer
                Dim intTipoDoc As Integer
                Dim intIDMagazzino As Integer
                Dim QuantitaCarEffett As Single
                intIDarticolo = dgDettagli.Rows(NumRiga).Cells(nCol_IDarticolo).Value
                intIDTipologiaArt = dgDettagli.Rows(NumRiga).Cells(nCol_IDTipologiaArt).Value
                intTipoDoc = intTipoDocumento
                ' Warehouse and quantity are read by column name, while article and typology use
                ' index fields. The dialog gets them together with the document type and this form
                ' as caller.
                intIDMagazzino = dgDettagli.Rows(NumRiga).Cells("colIDMagazzino").Value
                QuantitaCarEffett = dgDettagli.Rows(NumRiga).Cells("Quantità").Value
                If dgDettagli.Rows(NumRiga).Cells(nCol_IDTipologiaArt).Value = 2 Or dgDettagli.Rows(NumRiga).Cells(nCol_IDTipologiaArt).Value = 3 Then
                    Dim dlgCaricaSerialeLotto As New Form_CaricaSerialiLotti
                    dlgCaricaSerialeLotto.Owner = Me
                    dlgCaricaSerialeLotto.InizializzaForm(intIDarticolo, intIDTipologiaArt, intTipoDoc, intIDMagazzino, QuantitaCarEffett, Me)
                    ' The row index is passed separately so the dialog knows which grid line to
                    ' fill with the chosen serials or lots.
                    dlgCaricaSerialeLotto.IdentificaRigaDatagrid(NumRiga)
                    dlgCaricaSerialeLotto.ShowDialog()
                End If
            End If
            ' aliquota IVA
            If NumCol = nCol_AliquotaIVA Then
                ' The branch runs only if the clicked cell is still selected. Resetting the row's
                ' background to white clears any highlight set elsewhere before the dialog opens.
                If dgDettagli.Rows(NumRiga).Cells("AliquotaIVA").Selected = True Then
                    Dim intIDIva As Integer = dgDettagli(nCol_IDCodIva, NumRiga).Value
                    dgDettagli.Rows(NumRiga).DefaultCellStyle.BackColor = Color.White
                    Dim frmAliquotaIVADG As New frmModAliquote
                    frmAliquotaIVADG.Owner = Me
                    frmAliquotaIVADG.Inizializza(Me, intIDIva, NumRiga)
                    frmAliquotaIVADG.ShowDialog()
                End If
            End If
            ' centro di costo
            If NumCol = ncol_CentroDiCosto Then
                If dgDettagli.Rows(NumRiga).Cells("CentroDiCosto").Selected = True Then
                    Dim intIDCntCosto As Integer = dgDettagli.Rows(NumRiga).Cells(ncol_IDCentroDiCosto).Value
                    Dim intIDArticolo As Integer = dgDettagli.Rows(NumRiga).Cells(nCol_IDarticolo).Value
                    dgDettagli.Rows(NumRiga).DefaultCellStyle.BackColor = Color.White
                    ' Cost centre and account type open only for rows with a real article or
                    ' account id; on 0 the handler exits.
                    If intIDArticolo <> 0 Then
                        Dim frmCentroDiCostoDG As New frmModCntCosto
                        frmCentroDiCostoDG.Owner = Me
                        frmCentroDiCostoDG.Inizializza(Me, intIDCntCosto, NumRiga)
                        frmCentroDiCostoDG.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If
            ' tipo di conto
            If NumCol = ncol_TipoConto Then
                If dgDettagli.Rows(NumRiga).Cells("colTipoConto").Selected = True Then
                    Dim intIDContoTipo As Integer = dgDettagli.Rows(NumRiga).Cells(nCol_IDTipoConto).Value
                    dgDettagli.Rows(NumRiga).DefaultCellStyle.BackColor = Color.White
                    If intIDContoTipo <> 0 Then
                        Dim frmTipoConto As New DlgTipoConto
                        frmTipoConto.Owner = Me
                        ' The account-type dialog is set to selection mode with the Scegli button
                        ' visible. It gets the caller and row number so it can write the chosen
                        ' account back into this row, and it is preset to the "Costo" category.
                        frmTipoConto.VisualizzaDati(Nothing)
                        frmTipoConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                        frmTipoConto.btnScegli.Visible = True
                        frmTipoConto.FormChiamante = Me
                        frmTipoConto.numRIgaDgFormChiamante = NumRiga
                        frmTipoConto.cmbTipologia.Text = "Costo"
                        frmTipoConto.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' magazzino  (apri...)
            If NumCol = nCol_Magazzino Then
                If dgDettagli.Rows(NumRiga).Cells("Magazzino").Selected = True Then
                    Dim intIDMag As Integer = dgDettagli("colIDMagazzino", NumRiga).Value
                    Dim intIDarticolo As Integer = dgDettagli.Rows(NumRiga).Cells(nCol_IDarticolo).Value
                    dgDettagli.Rows(NumRiga).DefaultCellStyle.BackColor = Color.White
                    ' After the warehouse dialog closes, the warehouse id is read back from the
                    ' grid, because the dialog may have changed it through the caller reference.
                    If intIDarticolo <> 0 Then
                        Dim dlgAnagMagazzini As New frmModMagazzini
                        dlgAnagMagazzini.Owner = Me
                        dlgAnagMagazzini.Inizializza(Me, intIDMag, NumRiga)
                        dlgAnagMagazzini.ShowDialog()

                        Dim strtaglia As String, strColore As String, strlotto As String
                        Dim datscadenza As Date? = Nothing, datProduzione As Date? = Nothing
                        If NumCol = nCol_Magazzino Then

                            Dim intIDTipologiaArt As Integer
                            Dim intNewidMagazzino As Integer = dgDettagli("colIDMagazzino", NumRiga).Value
                            intIDarticolo = dgDettagli(nCol_IDarticolo, NumRiga).Value
                            intIDTipologiaArt = dgDettagli(nCol_IDTipologiaArt, NumRiga).Value
                            strtaglia = dgDettagli(ncol_Taglia, NumRiga).Value
                            strColore = dgDettagli(ncol_Colore, NumRiga).Value
                            strlotto = dgDettagli(nCol_SerialeLotto, NumRiga).Value
                            ' Scadenza is assigned straight from the cell, while production date
                            ' goes through ToNullableDate. Both, with size, colour and lot, narrow
                            ' the stock lookup.
                            datscadenza = dgDettagli(ncol_DataScadLotto, NumRiga).Value
                            datProduzione = ToNullableDate(dgDettagli(nCol_DataProdLotto, NumRiga).Value)
                            Dim Giacenza As Integer = 0
                            dgDettagli("colIDMagazzino", NumRiga).Value = intNewidMagazzino
                            ' Giacenza starts at 0 and is passed with a final 0 to the stock
                            ' query. The returned value replaces the row's stock cell for the new
                            ' warehouse.
                            dgDettagli(ncol_Giacenza, NumRiga).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDarticolo, intNewidMagazzino, intIDTipologiaArt, strtaglia, strColore, strlotto, datscadenza, datProduzione, Giacenza, 0)
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            bitmodificaInRiga = False
        End Try
    End Sub

    ''' <summary>
    ''' Called with a warehouse id, description and row number; the row number is the same value
    ''' handed to the warehouse dialog by the double-click handler. Sets the visible label and
    ''' hidden id, then recomputes stock for the row's article, variant and lot.
    ''' </summary>
    Public Sub ModificaMagazzinoInDg(ByVal intIDMag As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        ' Id 0 means no warehouse, so the cell shows the generic label. Either way the "(Apri...)"
        ' suffix stays, so the cell still reads as a button.
        If intIDMag = 0 Then
            dgDettagli(nCol_Magazzino, numRiga).Value = "Magazzino  (Apri...)"
        Else
            dgDettagli(nCol_Magazzino, numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli("colIDMagazzino", numRiga).Value = intIDMag
        Dim Giacenza As Integer
        Dim intIDTipologiaArt As Integer
        Dim strtaglia As String
        Dim strColore As String
        Dim strlotto As String
        ' The lot dates start as Nothing and are overwritten from the row. Scadenza is taken as-is
        ' and production date is converted with ToNullableDate.
        Dim datscadenza As Date? = Nothing
        Dim datProduzione As Date? = Nothing

        intIDTipologiaArt = dgDettagli(nCol_IDTipologiaArt, numRiga).Value
        strtaglia = dgDettagli(ncol_Taglia, numRiga).Value
        strColore = dgDettagli(ncol_Colore, numRiga).Value
        strlotto = dgDettagli(nCol_SerialeLotto, numRiga).Value
        datscadenza = dgDettagli(ncol_DataScadLotto, numRiga).Value
        datProduzione = ToNullableDate(dgDettagli(nCol_DataProdLotto, numRiga).Value)

        Dim intIDarticolo As Integer = dgDettagli(nCol_IDarticolo, numRiga).Value
        ' The stock lookup uses the new warehouse id from the argument, not the value read back
        ' from the grid, although both were just set to the same id.
        dgDettagli(ncol_Giacenza, numRiga).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDarticolo, intIDMag, intIDTipologiaArt, strtaglia, strColore, strlotto, datscadenza, datProduzione, Giacenza, 0)

    End Sub

    ''' <summary>
    ''' Apre form gestione Rate e Modalità di pagamento da dgRatePagamenti (pulsante cm)
    ''' </summary>
    Public Sub ApriFormGestPagamento()
        ' Works on the current cell's row, so an empty grid exits before CurrentCell is read.
        If dgRatePagamenti.RowCount = 0 Then Exit Sub
        Dim NumRiga As Integer = dgRatePagamenti.CurrentCell.RowIndex

        Dim frmpagamento As New Form_Pagamento
        frmpagamento.Owner = Me
        frmpagamento.PopolaTipoPagamentoFattPA()
        frmpagamento.cmbTipoPagamento.Text = Nothing
        ' The row number goes to the payment form through a text box, so the form can address the
        ' same instalment row.
        frmpagamento.txtNumRiga.Text = NumRiga
        ' IDUtente is always passed as 0 here.
        Dim IDUtente As Integer = 0
        Dim intIDDitta As Integer = DbInteger(txtIDFornitore.Text)
        Dim strRagSociale As String = Trim(txtNomInModifica.Text)
        Dim intIDFattura As Integer
        Dim DataFatt As Date = dteDataRegDoc.Value.Date
        Dim numDoc As String
        Dim datScadenza As Date
        Dim ImportoRata As Decimal
        Dim intIDmodPagamento As Integer
        Dim IntIDTipoConto As Integer
        Dim datPagamento As Date? = Nothing
        Dim strAccreditoIn As String
        Dim bitSaldato As Boolean
        Dim bitEntrata As Boolean
        Dim bitUScita As Boolean
        Dim ImportoSaldato As Decimal
        Dim bitacconto As Boolean
        Dim IntIDBancaAzienda As Integer
        Dim strTipoPagamento As String
        Dim bitAssegnoIncassato As Boolean
        Dim datVersamentoAssegni As Date?
        Dim strNote As String
        strTipoPagamento = dgRatePagamenti("dgTipoPagamento", NumRiga).Value
        ' An empty or invalid instalment date falls back to today, so the payment form always
        ' receives a due date.
        datScadenza = ToNullableDate(dgRatePagamenti("dgDataRata", NumRiga).Value).GetValueOrDefault(Date.Today)
        ImportoRata = dgRatePagamenti("dgImportoRata", NumRiga).Value
        intIDmodPagamento = dgRatePagamenti("dgIDModPagamento", NumRiga).Value
        IntIDTipoConto = dgRatePagamenti("dgTipoConto", NumRiga).Value
        datPagamento = ToNullableDate(dgRatePagamenti("dgDataPagamento", NumRiga).Value)
        strAccreditoIn = dgRatePagamenti("dgAccreditoInConto", NumRiga).Value
        bitSaldato = dgRatePagamenti("dgSaldato", NumRiga).Value
        bitEntrata = dgRatePagamenti("dgEntrata", NumRiga).Value
        bitUScita = dgRatePagamenti("dgUscita", NumRiga).Value
        ImportoSaldato = dgRatePagamenti("dgImportoSaldato", NumRiga).Value
        bitAssegnoIncassato = dgRatePagamenti("ColAssegnoIncassato", NumRiga).Value
        datVersamentoAssegni = ToNullableDate(dgRatePagamenti("ColDataVersAssegni", NumRiga).Value)
        strNote = dgRatePagamenti("dgNote", NumRiga).Value
        bitacconto = dgRatePagamenti("dgAcconto", NumRiga).Value
        frmpagamento.bitAcconto = bitacconto
        ' Rows flagged as advance (dgAcconto) are labelled "Acconto", the others "Scadenza".
        If bitacconto = False Then
            frmpagamento.lblTipoPagamento.Text = "Scadenza"
        Else
            frmpagamento.lblTipoPagamento.Text = "Acconto"
        End If

        ' An empty invoice-id box means the document is not saved yet, passed on as id 0.
        If Len2(txtIDFattura.Text) = 0 Then
            intIDFattura = 0
        Else
            intIDFattura = DbInteger(txtIDFattura.Text)
        End If
        Dim Nr2 As String
        ' The optional second number part is appended to the document number. An empty Nr2 is
        ' Nothing, so numDoc reduces to the trimmed main number.
        If Len2(cmbNr2.Text) = 0 Then
            Nr2 = Nothing
        Else
            Nr2 = Trim(cmbNr2.Text)
        End If

        numDoc = Trim((txtNumDoc.Text & Nr2))

        ' Sets the form-level document description, which is also passed to the payment form
        ' below.
        strDescrizioneDocumento = strNomeDocumento & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")  - del " & DataPerDescrizione(dteDataFattura.Value)
        Dim DataSaldoDoc As Date? = Nothing
        ' The literal "  /  /" is the masked text box with no date typed, treated as no balance
        ' date.
        If txtDataSaldoDoc.Text = "  /  /" Then
            DataSaldoDoc = Nothing
        Else
            DataSaldoDoc = ToNullableDate(txtDataSaldoDoc.Text)
        End If

        ' The company bank id is read only when credit goes to "Banca"; a DBNull cell gives 0. For
        ' other credit modes it stays 0.
        If strAccreditoIn = "Banca" Then
            If Not IsDBNull(dgRatePagamenti("dgIDBancaAzienda", NumRiga).Value) Then
                IntIDBancaAzienda = dgRatePagamenti("dgIDBancaAzienda", NumRiga).Value
            Else
                IntIDBancaAzienda = 0
            End If
        End If

        ' Opens in "MODIFICA" mode with the document totals (total, paid, still to pay) converted
        ' with CDec. A non-numeric total box makes CDec throw before the dialog is shown.
        frmpagamento.VisualizzaDati(IDUtente, intIDFattura, intTipoDocumento, strRagSociale, strDescrizioneDocumento, DataFatt, numDoc, datScadenza, ImportoRata, intIDmodPagamento, IntIDTipoConto, datPagamento, strAccreditoIn,
                                    bitSaldato, CDec(txtTotImportoPagamento.Text), "MODIFICA", CDec(txtSaldato.Text), CDec(txtDaSaldare.Text), intIDDitta, ImportoSaldato, bitEntrata, bitUScita, DataSaldoDoc, IntIDBancaAzienda, strNote, strTipoPagamento,
                                    datVersamentoAssegni, bitAssegnoIncassato)

        ' sostituisce la funzione apri anche con la modifica ( = modifica)
        frmpagamento.btnConfermaPagato.Text = "Modifica"
        ' The confirm button relabelled "Modifica" and the light-yellow background mark the dialog
        ' as editing an existing instalment.
        frmpagamento.BackColor = Color.LightYellow
        frmpagamento.ShowDialog()
        ' The dialog is disposed after ShowDialog returns. Totals are then recomputed, since the
        ' dialog may have changed amounts or paid state in the grid.
        frmpagamento.Dispose()
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' inserisce la scadenza in Collection
    ''' </summary>
    Public Sub InserisciRateInCollection()

        ' Runs only when Registra is True; otherwise the grid and collection are left untouched.
        If Registra = True Then

            Dim numroRIghe As Integer
            Dim nRata As Integer
            Dim ValoreRata As Decimal
            Dim DataRata As Date
            Dim NumRigaDataGrid As Integer
            Dim TotImportoDocumento As Decimal
            Dim IDModPagamento As Integer

            Dim intIDContoSeSaldatoConBanca As Integer
            Dim valImportoSaldato As Decimal
            Dim Banca As Boolean

            Dim strAccreditoIn As String
            Dim strDescrPagamento As String
            Dim numDay As Integer
            Dim Param_DS_pagamenti As DataSet

            ' carica la condizione di pagamento (banca e modaliita)
            Dim intIDBanca As Integer
            Dim Rw As Integer

            ' Walks the grid backwards so removing a row does not shift rows not yet visited. Only
            ' rows with dgAcconto True (advances) survive; all scheduled instalments are rebuilt
            ' below.
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                'Rata pagamento acconto = 0 ROSSO
                If dgRatePagamenti("dgAcconto", i).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                End If
            Next
            ' ScadenzePagamenti is emptied together with the grid rows.
            ScadenzePagamenti.Clear()

            If Len2(txtAcconto.Text) = 0 Then
                valImportoSaldato = 0
            Else
                valImportoSaldato = DbDecimal(txtAcconto.Text)
            End If

            If Len2(txtTotImportoPagamento.Text) = 0 Then
                TotImportoDocumento = 0
            Else
                TotImportoDocumento = DbDecimal(txtTotIvato.Text)
            End If
            ' The advance in txtAcconto is subtracted first, so instalments split only the
            ' remaining amount. For example, a total of 1000 with 200 advance leaves 800 to
            ' spread.
            TotImportoDocumento = TotImportoDocumento - valImportoSaldato
            IDModPagamento = DbInteger(cmbPagamento.SelectedValue)
            ' carica da parametro coinvolto le variabili
            Param_DS_pagamenti = SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & IDModPagamento)

            ' If the payment mode returns several rows, the last row's bank, credit mode,
            ' description and extra-days settings win. A DBNull opzGiorniAdd means no extra bank
            ' days, and a DBNull nGiorniAdd counts as 0 days.
            For Rw = 0 To Param_DS_pagamenti.Tables(0).Rows.Count - 1

                intIDBanca = Param_DS_pagamenti.Tables(0).Rows(Rw).Item("IDBanca")
                strAccreditoIn = Param_DS_pagamenti.Tables(0).Rows(Rw).Item("AccreditoIn")
                strDescrPagamento = Param_DS_pagamenti.Tables(0).Rows(Rw).Item("descrizione")

                If Param_DS_pagamenti.Tables(0).Rows(Rw).Item("opzGiorniAdd") Is DBNull.Value Then
                    Banca = False
                Else
                    Banca = Param_DS_pagamenti.Tables(0).Rows(Rw).Item("opzGiorniAdd")
                End If

                If Param_DS_pagamenti.Tables(0).Rows(Rw).Item("nGiorniAdd") Is DBNull.Value Then
                    numDay = 0
                Else
                    numDay = Param_DS_pagamenti.Tables(0).Rows(Rw).Item("nGiorniAdd")
                End If

            Next

            ' The invoice date, not the registration date, is the base for every due date computed
            ' below.
            DataDocumento = dteDataFattura.Value.Date

            intIDContoSeSaldatoConBanca = IDContoPerModalitàPag(IDModPagamento)
            intIDFornitore = DbInteger(txtIDFornitore.Text)

            Dim strTipoDocumento As String
            strTipoDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
            ' For document types 15 and 21 the description uses the registration number txtNumDoc
            ' as the document number. The other types use the invoice number txtNumFatt.
            If intTipoDocumento = 15 Or intTipoDocumento = 21 Then
                strDescrizioneDocumento = strTipoDocumento & " N° " & Trim(txtNumDoc.Text) & " (" & Trim(txtNomInModifica.Text) & ")  del " & DataPerDescrizione(dteDataFattura.Value) & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & DataPerDescrizione(dteDataRegDoc.Value)

            Else
                strDescrizioneDocumento = strTipoDocumento & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")  del " & DataPerDescrizione(dteDataFattura.Value) & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & DataPerDescrizione(dteDataRegDoc.Value)
            End If
            ' The number of rows in TabRatePagamenti for this payment mode sets the number of
            ' instalments.
            numroRIghe = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & IDModPagamento, Nothing)
            ' With no instalment rows defined, the whole remaining amount becomes one instalment
            ' due on the invoice date, and the method returns at once.
            If numroRIghe = 0 Then
                nRata = 1
                ValoreRata = TotImportoDocumento
                DataRata = DataDocumento
                NumRigaDataGrid = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                InserisciRateInDataGrid(NumRigaDataGrid, IDModPagamento, DataRata.Date, ValoreRata, strDescrPagamento, strDescrizioneDocumento, TotImportoDocumento, strAccreditoIn, intIDContoSeSaldatoConBanca)
                NumRigaDataGrid = NumRigaDataGrid + 1
                Exit Sub
            Else
                nRata = numroRIghe
                ' The remaining amount is first split evenly, e.g. 800 over 3 instalments gives
                ' 266.666…. The per-row value is then passed through CalcolaUltimaRata together
                ' with the instalment counter.
                ValoreRata = TotImportoDocumento / nRata

                Dim sqlstr As String = "SELECT * FROM TabRatePagamenti WHERE IDModPagamento = " & IDModPagamento
                Dim dbCommand As SqlCommand
                dbCommand = VariabiliGlobali.cl._command_for_SqlDataReader(sqlstr)
                ' CloseConnection ties the connection's lifetime to the reader, so reader.Close at
                ' the end also closes it.
                Dim reader As SqlDataReader = dbCommand.ExecuteReader(CommandBehavior.CloseConnection)

                ' Call Read before accessing data.
                While reader.Read()
                    Dim bitfineMese As Boolean
                    Dim gg As Integer
                    Dim valagg As Decimal
                    If reader("PagFineMese") Is DBNull.Value Then
                        bitfineMese = False
                    Else
                        bitfineMese = reader("PagFineMese")
                    End If
                    If reader("nGiorniScad") Is DBNull.Value Then
                        gg = 0
                    Else
                        gg = reader("nGiorniScad")
                    End If

                    ' Days divisible by 30 become whole months: 60 days gives 2 and AddMonths(2),
                    ' keeping the same day of the month. 45 days gives 1.5 and falls back to
                    ' AddDays(45).
                    valagg = CDec(gg / 30)
                    If ModuloFunzioniVarie2.Intero(valagg) = True Then
                        DataRata = DataDocumento.AddMonths(Convert.ToInt32(valagg))
                    Else
                        DataRata = DataDocumento.AddDays(gg)
                    End If

                    DataRata = DataRata.Date

                    ' A new row is added at the end and its index is passed to
                    ' InserisciRateInDataGrid, which fills it by position.
                    NumRigaDataGrid = dgRatePagamenti.Rows.Count
                    dgRatePagamenti.Rows.Add()
                    ' A Dim without initializer inside a loop body is not reset on each pass in
                    ' Visual Basic, so conta counts 1, 2, 3… across the instalments.
                    Dim conta As Integer
                    conta = conta + 1
                    ValoreRata = ModuloFunzioniVarie2.CalcolaUltimaRata(nRata, conta, ValoreRata, TotImportoDocumento)
                    ' End-of-month terms move the due date to the last day of its month. For
                    ' example, a date on the 10th of a 30-day month becomes the 30th. When the
                    ' payment mode has the bank option set, nGiorniAdd days are then added.
                    If bitfineMese = True Then
                        Dim DataCalcFineMese As DateTime = DataRata
                        DataCalcFineMese = New DateTime(DataCalcFineMese.Year, DataCalcFineMese.Month, DateTime.DaysInMonth(DataCalcFineMese.Year, DataCalcFineMese.Month))
                        If Banca = True Then
                            DataCalcFineMese = DataCalcFineMese.AddDays(numDay)
                        End If
                        DataCalcFineMese = DataCalcFineMese.Date
                        InserisciRateInDataGrid(NumRigaDataGrid, IDModPagamento, DataCalcFineMese.Date, ValoreRata, strDescrPagamento, strDescrizioneDocumento, TotImportoDocumento, strAccreditoIn, intIDContoSeSaldatoConBanca)
                    Else

                        InserisciRateInDataGrid(NumRigaDataGrid, IDModPagamento, DataRata.Date, ValoreRata, strDescrPagamento, strDescrizioneDocumento, TotImportoDocumento, strAccreditoIn, intIDContoSeSaldatoConBanca)
                    End If

                    NumRigaDataGrid = NumRigaDataGrid + 1

                End While
                reader.Close()

            End If
        End If

    End Sub


    ''' <summary>
    ''' Fills one already-added instalment row at numRiga. It looks up the payment type and
    ''' immediate-payment flag for the mode, sets direction and paid amounts, fills company and
    ''' supplier bank details, and then recomputes the totals.
    ''' </summary>
    Public Sub InserisciRateInDataGrid(ByVal numRiga As Integer, ByVal intIDmodPagamento As Integer, ByVal dataRata As Date, ByVal valImportoRata As Decimal, ByVal strDescrPagamento As String,
                                       ByVal strDescrizioneDocumento As String, ByVal valTotImportoDoc As Decimal, ByVal strAccreditoIn As String, ByVal intIDTipoConto As Integer)
        Dim strTipoPagamento As String
        strTipoPagamento = cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDmodPagamento)
        Dim Entrata As Boolean
        Dim Uscita As Boolean
        ' Document type 10 marks the instalment as outgoing and 14 as incoming. Any other type
        ' leaves both flags False.
        If intTipoDocumento = 10 Then
            Entrata = False
            Uscita = True
        ElseIf intTipoDocumento = 14 Then
            Entrata = True
            Uscita = False

        End If
        Dim PagImmediato As Boolean
        PagImmediato = ModSQL_TabModalitaPagamento.SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)
        Dim ValoreSaldato As Decimal
        ' An immediate payment is recorded as paid on its due date for the full amount, giving a
        ' residue of 0. Otherwise the payment date is empty and the whole amount is residual.
        If PagImmediato = True Then
            dgRatePagamenti("dgDataPagamento", numRiga).Value = dataRata.Date
            ValoreSaldato = valImportoRata
        Else
            dgRatePagamenti("dgDataPagamento", numRiga).Value = Nothing
            ValoreSaldato = 0
        End If
        Dim ValoreResiduo As Decimal
        ValoreResiduo = valImportoRata - ValoreSaldato

        dgRatePagamenti("dgIDDocumento", numRiga).Value = intIDFattura
        dgRatePagamenti("dgIDModPagamento", numRiga).Value = intIDmodPagamento
        dgRatePagamenti("dgDataRata", numRiga).Value = dataRata.Date
        dgRatePagamenti("dgImportoRata", numRiga).Value = valImportoRata
        dgRatePagamenti("dgDescrizionePagamento", numRiga).Value = strDescrPagamento
        dgRatePagamenti("dgSaldato", numRiga).Value = PagImmediato
        dgRatePagamenti("dgEntrata", numRiga).Value = Entrata
        dgRatePagamenti("dgUscita", numRiga).Value = Uscita
        dgRatePagamenti("dgTipoDocumento", numRiga).Value = intTipoDocumento

        dgRatePagamenti("dgDescrizioneDoc", numRiga).Value = strDescrizioneDocumento
        ' The document number repeats the main number plus the trimmed second part, as in
        ' ApriFormGestPagamento.
        dgRatePagamenti("dgNumeroDocumento", numRiga).Value = txtNumDoc.Text & Trim(cmbNr2.Text)
        dgRatePagamenti("dgImportoDocumento", numRiga).Value = valTotImportoDoc
        dgRatePagamenti("dgIDAnagrafica", numRiga).Value = intIDFornitore
        ' The counterpart id goes to dgIDAnagrafica, while dgIDFornitore is always set to 0.
        dgRatePagamenti("dgIDFornitore", numRiga).Value = 0
        dgRatePagamenti("dgRagSociale", numRiga).Value = txtNomInModifica.Text
        dgRatePagamenti("dgDataFattura", numRiga).Value = DataDocumento
        dgRatePagamenti("dgAccreditoInConto", numRiga).Value = strAccreditoIn
        dgRatePagamenti("dgTipoConto", numRiga).Value = intIDTipoConto
        dgRatePagamenti("dgBloccato", numRiga).Value = False
        dgRatePagamenti("dgImportoSaldato", numRiga).Value = ValoreSaldato
        dgRatePagamenti("dgImportoResiduo", numRiga).Value = ValoreResiduo
        dgRatePagamenti("dgTipoPagamento", numRiga).Value = Trim(strTipoPagamento)
        Dim intIDBancaNominativo As Integer
        Dim intIDBanca As Integer
        Dim strBancaNostra As String
        ' For bank credit, the company bank comes from the txtIDBancaNs box (0 when empty). Its
        ' name and IBAN are looked up separately and joined as "name iban : code".
        If strAccreditoIn = "Banca" Then
            If Len2(txtIDBancaNs.Text) = 0 Then
                intIDBanca = 0
            Else
                intIDBanca = DbInteger(txtIDBancaNs.Text)
            End If
            Dim strBanca As String = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBanca)
            Dim strtIban As String = " iban : " & cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBanca)
            strBancaNostra = strBanca & strtIban
        Else
            strBancaNostra = ""
            intIDBanca = 0
        End If
        Dim DescrBancaNominativo As String
        ' Looks up the supplier's default banks for the current company. If several match, the
        ' loop leaves the last one by bank name in the row. If none match, the id stays 0 and the
        ' description is never assigned.
        Dim dr As DataSet = MosSQL_tabelle.SQL_DSTabBanche("WHERE IDAnagrafica = " & intIDFornitore & " AND IDAzienda = " & intIDAziendaCorrente & " AND Predefinito = 1 ", "Order by NomeBanca")
        Dim Nome As String
        Dim iban As String

        For Rw As Integer = 0 To dr.Tables(0).Rows.Count - 1
            If dr.Tables(0).Rows(Rw).Item("IDBanca") Is DBNull.Value Then
                intIDBancaNominativo = 0
            Else
                intIDBancaNominativo = dr.Tables(0).Rows(Rw).Item("IDBanca")
            End If
            ' NULL or empty name and IBAN become empty strings; a present IBAN gets the " iban : "
            ' prefix.
            If dr.Tables(0).Rows(Rw).Item("NomeBanca") Is DBNull.Value OrElse dr.Tables(0).Rows(Rw).Item("NomeBanca") = "" Then
                Nome = ""
            Else
                Nome = dr.Tables(0).Rows(Rw).Item("NomeBanca")
            End If
            If dr.Tables(0).Rows(Rw).Item("IBAN") Is DBNull.Value OrElse dr.Tables(0).Rows(Rw).Item("IBAN") = "" Then
                iban = ""
            Else
                iban = " iban : " & dr.Tables(0).Rows(Rw).Item("IBAN")
            End If
            DescrBancaNominativo = Nome & iban
        Next

        dgRatePagamenti("dgIDBancaNominativo", numRiga).Value = intIDBancaNominativo
        dgRatePagamenti("dgIDBancaAzienda", numRiga).Value = intIDBanca
        dgRatePagamenti("dgDescrBancaAzienda", numRiga).Value = strBancaNostra
        dgRatePagamenti("dgDescrbancaNominativo", numRiga).Value = DescrBancaNominativo

        ' Totals are recomputed after every filled row, so each instalment added in a loop updates
        ' the paid and outstanding figures immediately.
        RicalcolaSaldoPagamenti()

    End Sub

End Class
