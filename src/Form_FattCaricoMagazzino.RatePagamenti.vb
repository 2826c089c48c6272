Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, removing an article line while instalments exist rebuilds them through
    ''' InserisciRateInCollection; when False, the existing instalments are only rebalanced with
    ''' RicalcolaSaldoPagamenti.
    ''' </summary>
    Public Registra As Boolean

    Private intIDFornitore As Int32
    Private intAnnoDocumento As Int32
    ''' <summary>
    ''' Cleared each time instalments are rebuilt from the payment method.
    ''' </summary>
    Private ScadenzePagamenti As New Collection
    ''' <summary>
    ''' Set from the invoice date when instalments are built. It is the base for every due date and
    ''' is passed to the expenses dialog.
    ''' </summary>
    Private DataDocumento As Date
    Private strNomeDocumento As String
    ''' <summary>
    ''' Built in InserisciRateInCollectionDaPulsante and passed into every generated instalment row.
    ''' </summary>
    Private strDescrizioneDocumento As String
    ''' <summary>
    ''' Column index of the description cell, selected in EliminaRiga before a row is removed.
    ''' </summary>
    Private nCol_Descrizione As Int32

    Public Sub InsArticoloSelezionato(ByVal QtaInsArticolo As Single, ByVal intIDMag As Int32, ByVal intIDArt As Int32)
        'Inserisce l'articolo selezionato anche se esiste già nella griglia
        intIDArticolo = intIDArt
        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub
        ' The same warehouse and quantity go through the same check as in AggiornaDataGrid, but
        ' only for the single article given.
        VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
    End Sub

    Public Sub AggiornaDataGrid(ByVal QtaInsArticolo As Single, ByVal intIDMag As Int32, ByVal intIDArt As Int32)
        'Verifica, confronta e Inserisce gli articoli selezionati 
        intIDArticolo = intIDArt
        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub
        ' When no articles are collected in the document, only the article passed in is processed.
        If CollectionArtInDoc.Count = 0 Then
            VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
        Else
            ' Otherwise every article in CollectionArtInDoc is processed with the same quantity
            ' and warehouse, and intIDArt is not used. The field itself is the loop variable, so
            ' it changes on each pass.
            For Each intIDArticolo In CollectionArtInDoc
                VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
            Next
        End If

    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        EliminaRiga()
    End Sub

    Public Sub EliminaRiga()
        Try

            If dgDettagli.RowCount = 0 Then Exit Sub
            Dim index As Integer
            ' The row index is taken from the current cell before the selection changes, and it is
            ' the row that RemoveAt deletes.
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            index = dgDettagli.CurrentCell.RowIndex
            dgDettagli(nCol_Descrizione, index).Selected = True
            dgDettagli.CurrentRow.Selected = True

            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title _
                               , MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Removing a line changes the document total, so totals are recalculated first and
                ' the instalments are adjusted after that.
                dgDettagli.Rows.RemoveAt(index)

                ' With no article lines left, the instalments have nothing to refer to, so they
                ' are all discarded.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                ' With no instalments there is nothing to rebuild, so only the balance is
                ' refreshed. Otherwise, Registra decides between rebuilding the instalments and
                ' rebalancing them.
                If dgRatePagamenti.RowCount = 0 Then
                    Call CalcoloTotali()
                    Call RicalcolaSaldoPagamenti()
                Else
                    Call CalcoloTotali()

                    If Registra Then
                        Call InserisciRateInCollection()
                    Else
                        Call RicalcolaSaldoPagamenti()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            ' Forgets the selected supplier, so a new one must be chosen before expenses or
            ' instalments are built.
            intIDFornitore = 0

            txtNomInModifica.Text = Nothing
            Call PulisciCampiCliente()


        Catch ex As Exception
        End Try
    End Sub

    Public Sub PulisciCampiCliente()
        txtIDFornitore.Text = Nothing
        txtNomInModifica.Text = Nothing
    End Sub

    Private Sub btnSpeseC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpeseC.Click

        ' The expenses dialog needs a supplier, so nothing opens without one.
        If VerificaInserimentoFornitore() = False Then Exit Sub

        Dim intID As Int32

        ' An invoice that has not been saved yet has no ID, so 0 is passed to the dialog as the
        ' document reference.
        If Len2(txtIDFattura.Text) = 0 Then
            intID = 0
        Else
            intID = DbInteger((txtIDFattura.Text))
        End If
        Dim FC As Form_SpeseCalcolate
        ' The dialog is owned by this form and shown modally, with its add-to-document button
        ' enabled.
        FC = New Form_SpeseCalcolate With {
            .Owner = Me}
        FC.btnAggiungiInDoc.Visible = True
        FC.DocAttivo(intID, intTipoDocumento, DataDocumento)
        FC.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sorts the collection's items in ascending order using late-bound comparison, so the items
    ''' must be comparable with each other, for example all numbers.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)
        Dim i As Integer
        Dim j As Integer
        Dim collTemp() As Object
        ' The array is sized to Count so that slots 1 to Count match the 1-based Collection. Slot
        ' 0 stays empty and is skipped by every loop.
        ReDim collTemp(COLLDAORDINARE.Count)
        Dim temp

        'Copia Collection
        For i = 1 To COLLDAORDINARE.Count
            collTemp(i) = COLLDAORDINARE(i)
        Next

        'ordina
        For i = 1 To UBound(collTemp) - 1
            For j = i + 1 To UBound(collTemp)
                If collTemp(j) < collTemp(i) Then
                    temp = collTemp(i)
                    collTemp(i) = collTemp(j)
                    collTemp(j) = temp
                End If
            Next j
        Next i

        'Svuota Colletct
        For i = 1 To UBound(collTemp)
            COLLDAORDINARE.Remove(1)
            COLLDAORDINARE.Add(collTemp(i))
        Next
    End Sub

    Private Sub txtAcconto_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Call YellowColor(txtAcconto)
    End Sub

    Private Sub txtAcconto_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Call WhiteColor(txtAcconto)

        Dim dblAcc As Decimal

        ' An empty down payment counts as zero and the box stays blank.
        If Len2(txtAcconto.Text) = 0 Then
            dblAcc = 0
            txtAcconto.Text = Nothing
        Else
            ' The text is parsed with the current culture and shown again with the "N" format
            ' (grouping and two decimals), for example 1500 becomes 1.500,00 when the culture uses
            ' a comma for decimals.
            dblAcc = Convert.ToDecimal(txtAcconto.Text)
            txtAcconto.Text = String.Format("{0:N}", dblAcc)
        End If

        Call RicalcolaSaldoPagamenti()
    End Sub

    Private Sub txtAcconto_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim key As Short = Asc(e.KeyChar)
        'consente solo l'inserimento di numeri
        If (key < 48 And key <> 24 And key <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            key = 0
            'consente l'inserimento del punto e della virgola
        ElseIf key > 57 Then
            key = 0
            'consente il cancella avanti o indietro con BACK e ELIM (ma non le frecce)
        End If

        ' The numpad dot is turned into a comma, so the comma is the only decimal separator stored
        ' in the box.
        If e.KeyChar = "." Then
            key = 44 'cancella il punto dato da Numpad-point
        End If

        ' A separator cannot be the first character.
        If (txtAcconto.TextLength = 0) And (key = 44) Then
            key = 0
            ' e se si cerca di mettere due punti allo stesso numero lo cancella.
        End If

        'verifica se nell'area di testo esiste già la virgola e quindi non consente l'inserimento altri punti e virgole
        If (key = 44) And (txtAcconto.Text.IndexOf(",") > 0) Then
            key = 0
        End If

        e.KeyChar = Chr(key)
    End Sub

    ''' <summary>
    ''' An empty DataError handler stops the grid from showing its default error dialog when a cell
    ''' value does not fit its column.
    ''' </summary>
    Private Sub dgRatePagamenti_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgRatePagamenti.DataError

    End Sub

    Private Sub btnInsModPagDaElenco_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsModPagDaElenco.Click
        ' Instalments need a payment method and at least one article line to spread the total
        ' over.
        If Len2(cmbPagamento.Text) = 0 Then Exit Sub
        If dgDettagli.RowCount = 0 Then Exit Sub

        Dim result As DialogResult

        ' With no existing instalments there is nothing to keep, so everything is generated from
        ' scratch.
        If dgRatePagamenti.RowCount = 0 Then
            Call InserisciRateInCollectionDaPulsante(True)
        Else
            ' Yes discards every instalment, including settled ones. No keeps the settled ones and
            ' spreads only the amount still unpaid.
            result = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " & vbNewLine _
                                     & vbNewLine _
                                     & "Si -> Cancella tutto" & vbNewLine _
                                     & "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.Yes Then
                Call InserisciRateInCollectionDaPulsante(True)
                Exit Sub
            End If
            If result = Windows.Forms.DialogResult.No Then
                Call InserisciRateInCollectionDaPulsante(False)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the instalment grid from the chosen payment method. When scelta is True, the whole
    ''' total is spread. When False, the rows marked settled are kept and the amount in txtSaldato
    ''' is taken off the total first. Each new row is filled by InserisciRateInDataGrid.
    ''' </summary>
    Public Sub InserisciRateInCollectionDaPulsante(ByVal scelta As Boolean)

        Dim intNumeroRate As Integer
        Dim ImportoRata As Decimal
        Dim ImportoTotale As Decimal
        Dim DataPagamento As Date
        Dim AccreditoIn As String = Nothing
        Dim IDContoPagamento As Integer
        Dim IDModPagamento As Integer
        Dim DescrizioneRata As String = Nothing
        Dim nPagFineMese As Boolean
        Dim nGiorniScadenza As Integer
        Dim _TotPagato As Decimal
        Dim _TotRate As Decimal = 0
        Dim PagDataAddGiorni As Boolean = False
        Dim GiorniDataAdd As Integer = 0
        Dim IDBanca As Integer
        ' This local variable hides the field of the same name, so the document name computed here
        ' is not stored in the field that ScriviNeiPagamenti uses.
        Dim strNomeDocumento As String
        Dim n As Integer 'indice contatore rate

        If scelta = True Then
            dgRatePagamenti.Rows.Clear()
        Else
            ' Rows are visited from the last to the first, so removing a row does not shift the
            ' indexes of rows still to be checked.
            For J = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti("dgSaldato", J).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows.Item(J))
                End If
            Next
        End If

        'svuota all'inizio la collection
        ScadenzePagamenti.Clear()

        If scelta = True Then
            _TotPagato = 0
        Else
            If Len2(txtSaldato.Text) = 0 Then
                _TotPagato = 0
            Else
                _TotPagato = DbDecimal(txtSaldato.Text)
            End If
        End If

        If Len2(txtTotImportoPagamento.Text) = 0 Then
            ImportoTotale = 0
        Else
            ImportoTotale = DbDecimal(txtTotImportoPagamento.Text)
        End If

        ' Only the unpaid part is spread. For example, a total of 1000 with 300 already settled
        ' leaves 700 for the new instalments.
        ImportoTotale = ImportoTotale - _TotPagato

        'Verifica il tipo di modalità di pagamento
        IDModPagamento = DbInteger(cmbPagamento.SelectedValue)
        Dim dsPagam = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & IDModPagamento)

        ' If the query returns more than one row, the values from the last row are the ones used.
        For I = 0 To dsPagam.Tables(0).Rows.Count - 1
            IDBanca = dsPagam.Tables(0).Rows(I).Item("IDBanca")
            AccreditoIn = dsPagam.Tables(0).Rows(I).Item("AccreditoIn")
            DescrizioneRata = dsPagam.Tables(0).Rows(I).Item("descrizione")
            ' A null day-offset flag means no extra days, and a null day count means 0.
            If dsPagam.Tables(0).Rows(I).Item("opzGiorniAdd") Is DBNull.Value Then
                PagDataAddGiorni = False
            Else
                PagDataAddGiorni = dsPagam.Tables(0).Rows(I).Item("opzGiorniAdd")
            End If
            If dsPagam.Tables(0).Rows(I).Item("nGiorniAdd") Is DBNull.Value Then
                GiorniDataAdd = 0
            Else
                GiorniDataAdd = dsPagam.Tables(0).Rows(I).Item("nGiorniAdd")
            End If
        Next

        DataDocumento = dteDataFattura.Value.Date
        ' The account that receives the payment is taken from the payment method.
        IDContoPagamento = IDContoPerModalitàPag(IDModPagamento)
        'NUMERO IDENTIFICATIVO CLIENTE
        intIDFornitore = DbInteger((txtIDFornitore.Text))

        strNomeDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)

        'FATTURA ACQUISTO
        If intTipoDocumento = 15 Or intTipoDocumento = 21 Then
            strDescrizioneDocumento = strNomeDocumento & " N° " & Trim((txtNumDoc.Text)) _
                & " (" & Trim((txtNomInModifica.Text)) & ") " _
                & " del " & DataPerDescrizione((dteDataFattura.Value)) _
                & " - Reg. Doc. N. " & (txtNumDoc.Text) _
                & " effettuato il " & DataPerDescrizione((dteDataRegDoc.Value))
            'Altri docs
        Else
            strDescrizioneDocumento = strNomeDocumento & " N° " & Trim((txtNumFatt.Text)) _
                 & " (" & Trim((txtNomInModifica.Text)) & ") " _
                 & " del " & DataPerDescrizione((dteDataFattura.Value)) _
                 & " - Reg. Doc. N. " & (txtNumDoc.Text) _
                 & " effettuato il " & DataPerDescrizione((dteDataRegDoc.Value))
        End If

        ' Counts the instalment templates defined for the payment method. This number decides how
        ' many rows are generated.
        Dim nRecMP As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & IDModPagamento, Nothing)

        'Verifica se il pagamento prevede pagamenti e acconti
        If nRecMP = 0 Then 'se non ci sono pagamenti predefiniti salva solo un pagamento a vista
            intNumeroRate = 1
            ImportoRata = ImportoTotale
            DataPagamento = DataDocumento
            Dim StringData As String = DataPagamento.ToShortDateString
            ' The index of the row about to be added tells InserisciRateInDataGrid which empty row
            ' to fill.
            n = dgRatePagamenti.Rows.Count
            dgRatePagamenti.Rows.Add()
            Call InserisciRateInDataGrid(n, IDModPagamento, StringData, ImportoRata, DescrizioneRata,
                                         strDescrizioneDocumento, ImportoTotale, AccreditoIn,
                                         IDContoPagamento)
            n += 1

        Else 'Calcola i pagamenti
            intNumeroRate = nRecMP
            ' Equal split before adjustment, for example 700 over 3 templates gives 233.333… per
            ' instalment.
            ImportoRata = ImportoTotale / intNumeroRate
            Dim sqlRecModPag As String = "SELECT * FROM TabRatePagamenti WHERE IDModPagamento = " & IDModPagamento
            ' Each template row read here produces one instalment.
            Dim dbRec As SqlClient.SqlDataReader = cl._command_for_SqlDataReader(sqlRecModPag).ExecuteReader(CommandBehavior.CloseConnection)
            Dim contatore As Integer = 0
            Do While dbRec.Read 'crea un pagamento in base al numero di rate predefinito nella modalità di pagamento
                If dbRec("PagFineMese") Is DBNull.Value Then
                    nPagFineMese = False
                Else
                    nPagFineMese = dbRec("PagFineMese")
                End If
                If dbRec("nGiorniScad") Is DBNull.Value Then
                    nGiorniScadenza = 0
                Else
                    nGiorniScadenza = dbRec("nGiorniScad")
                End If
                ' A delay that divides evenly by 30 is treated as whole months, for example 60
                ' days becomes 2 months, so 31 Jan plus 30 days gives the end of February instead
                ' of 2 Mar. Other delays, such as 45, are added as exact days.
                Dim nDiciAnni As Decimal = nGiorniScadenza / 30
                If Intero(nDiciAnni) Then
                    DataPagamento = DataDocumento.AddMonths(nDiciAnni)
                Else
                    DataPagamento = DataDocumento.AddDays(nGiorniScadenza)
                End If

                Dim StringData As String = DataPagamento.ToShortDateString
                n = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()

                ' The running total adds the amount before CalcolaUltimaRata runs. The amount it
                ' returns is used for this row and becomes the starting value for the next row.
                _TotRate += ImportoRata
                contatore += 1
                ImportoRata = CalcolaUltimaRata(intNumeroRate, contatore, ImportoRata, ImportoTotale)
                'aggiunge un giorno fisso aggiuntivo(es. fatturazione o rate fisse)
                If nPagFineMese Then
                    Dim Result As Date
                    ' End-of-month dates are built as a day/month/year string and parsed with the
                    ' current culture, which therefore must read the day first. For example, a due
                    ' date of 10 March becomes 31 March.
                    Result = Date.Parse((DateTime.DaysInMonth(DataPagamento.Year, DataPagamento.Month) & "/" & DataPagamento.Month & "/" & DataPagamento.Year))
                    ' When the payment method adds fixed days, they are counted from the end of
                    ' the month, for example 31 March plus 10 days gives 10 April.
                    If PagDataAddGiorni = True Then
                        Result = Result.AddDays(GiorniDataAdd)
                    End If
                    ' The date is converted back to text in the default short format before being
                    ' written into the row.
                    StringData = Result
                End If
                'FINE AGGIUNTA DATA FISSA
                Call InserisciRateInDataGrid(n, IDModPagamento, StringData, ImportoRata, DescrizioneRata,
                                                 strDescrizioneDocumento, ImportoTotale, AccreditoIn,
                                                 IDContoPagamento)
                n += 1
            Loop
            dbRec.Close()
        End If

    End Sub

    Private Sub btnEliminaPagamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEliminaPagamento.Click
        If dgRatePagamenti.RowCount = 0 Then Exit Sub

        If MessageBox.Show(("Vuoi eliminare la riga selezionata?" & vbNewLine _
                           & "Attenzione: i pagamenti verranno rigenerati in base alla modalità selezionata."), My.Application.Info.Title _
                          , MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Dim index As Integer
            ' The row removed is the one holding the current cell. The balance is then
            ' recalculated without it.
            index = dgRatePagamenti.CurrentCell.RowIndex
            dgRatePagamenti.Rows.RemoveAt(index)
            Call RicalcolaSaldoPagamenti()
        End If
    End Sub

    ''' <summary>
    ''' Shows how much is still owed after credit notes. The credit-note instalment amounts are
    ''' summed and subtracted from the instalment total, for example 500 minus (200 + 50) shows 250.
    ''' With no credit-note rows, the label is left unchanged.
    ''' </summary>
    Public Sub RicalcoloSaldoPagamentiNC()
        Dim TotaleNC As Decimal

        If dbPagNotaAccredito.Rows.Count = 0 Then Exit Sub
        Dim TotalePagamenti As Decimal = DbDecimal(txtTotImportoRate.Text)

        For j = 0 To dbPagNotaAccredito.RowCount - 1
            TotaleNC += dbPagNotaAccredito("ColNC_ImportoRata", j).Value
        Next

        ' The number of decimals comes from the document-total parameter, together with the
        ' current currency.
        lblREsiduoDare.Text = Format(TotalePagamenti - TotaleNC, RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, _TipoValuta))

    End Sub

    Private Sub btnAggiungiPagamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiungiPagamento.Click
        ' A new due instalment changes only what is still owed, so the balance is recalculated.
        Call AggiungiAccontoEScadenza("Scadenza")
        Call RicalcolaSaldoPagamenti()
    End Sub

    Private Sub btnAcconto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcconto.Click
        ' A down payment reduces what the unsettled instalments must cover, so those are
        ' recalculated instead.
        Call AggiungiAccontoEScadenza("Acconto")
        Call RIcalcolaRAteNonSaldate()
    End Sub

    Private Sub dgRatePagamenti_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgRatePagamenti.DoubleClick
        ApriFormGestPagamento()
    End Sub

    Private Sub btnModificaPagamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificaPagamento.Click
        ApriFormGestPagamento()
    End Sub

    ''' <summary>
    ''' Saves every instalment row in the grid as a payment linked to document intIDDoc. For each
    ''' row marked settled, a journal entry is also written and linked to the payment just saved.
    ''' Finally, an open balance summary is refreshed.
    ''' </summary>
    Public Sub ScriviNeiPagamenti(ByVal intIDDoc As Int32, ByVal strDescrDoc As String)
        Dim strAccreditoInConto As String
        Dim strNumDocRif As String
        Dim strDataDocumento As String
        Dim strDescrBanca As String
        Dim strDescrBancaNominativo As String

        Dim dblImportoTotaleFattura As Decimal
        Dim dblImportoRata As Decimal
        Dim dblImportoSaldato As Decimal
        Dim dblImportoResiduo As Decimal

        Dim blnSaldato As Boolean
        Dim blnAcconto As Boolean
        Dim blnEntrata As Boolean
        Dim blnUscita As Boolean
        Dim blnBloccato As Boolean
        Dim intTipoConto As Integer
        Dim intTipoContoIn As Integer
        Dim intIDBancaPagamNominativo As Integer
        Dim intIDBancaAziendale As Integer
        Dim intIDModPagamento As Int32
        Dim blnAssegnoIncassimato As Boolean
        Dim blnOpzione As Boolean
        Dim intIDPagamento As Int32
        Dim dblAbbuono As Decimal = 0
        Dim dblCommissioni As Decimal = 0
        Dim dtDataRata As Date?
        Dim dtDataPagamento As Date?
        Dim dtVersamentoAssegni As Date?

        Dim intIDNominativo As Int32 = DbInteger(txtIDFornitore.Text)
        Dim strNumFattura As String = Trim((txtNumFatt.Text))
        Dim strNum2 As String = Trim((cmbNr2.Text))
        Dim strAnnoFattura As String
        Dim strAccreditoIn As String

        ' Contact type from the text box, with 0 when it is blank.
        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContoIn = 0
        Else
            intTipoContoIn = (txtTipoContatto.Text)
        End If

        'registra pagamenti
        For i = 0 To dgRatePagamenti.RowCount - 1
            intIDModPagamento = Convert.ToInt32(dgRatePagamenti("dgIDModPagamento", i).Value)
            dblImportoRata = dgRatePagamenti("dgImportoRata", i).Value
            strAccreditoIn = Convert.ToString(dgRatePagamenti("dgDescrizionePagamento", i).Value)
            blnSaldato = (dgRatePagamenti("dgSaldato", i).Value)
            blnEntrata = (dgRatePagamenti("dgEntrata", i).Value)
            blnUscita = (dgRatePagamenti("dgUscita", i).Value)
            ' Each row carries its own document type, and the form-level field is overwritten with
            ' it.
            intTipoDocumento = (dgRatePagamenti("dgTipoDocumento", i).Value)
            strAccreditoInConto = (dgRatePagamenti("dgAccreditoInConto", i).Value)
            intTipoConto = (dgRatePagamenti("dgTipoConto", i).Value)
            blnBloccato = (dgRatePagamenti("dgBloccato", i).Value)
            dblImportoSaldato = dgRatePagamenti("dgImportoSaldato", i).Value
            dblImportoResiduo = dgRatePagamenti("dgImportoResiduo", i).Value
            intIDBancaPagamNominativo = (dgRatePagamenti("dgIDBancaNominativo", i).Value)
            intIDBancaAziendale = (dgRatePagamenti("dgIDBancaAzienda", i).Value)
            If Not IsDBNull(dgRatePagamenti("dgDescrBancaAzienda", i).Value) Then strDescrBanca = (dgRatePagamenti("dgDescrBancaAzienda", i).Value) Else strDescrBanca = ""
            If Not IsDBNull(dgRatePagamenti("dgDescrbancaNominativo", i).Value) Then strDescrBancaNominativo = (dgRatePagamenti("dgDescrbancaNominativo", i).Value) Else strDescrBancaNominativo = ""
            ' The residual value read from the grid is replaced by a fresh calculation, for
            ' example an instalment of 300 with 100 paid leaves 200.
            dblImportoResiduo = dblImportoRata - dblImportoSaldato
            strNumDocRif = Trim((txtNumDoc.Text)) & strNum2
            strDataDocumento = (dteDataFattura.Text)
            dblImportoTotaleFattura = DbDecimal((txtTotImportoPagamento.Text))
            strAnnoFattura = Trim((txtNomInModifica.Text))
            blnAcconto = (dgRatePagamenti("dgAcconto", i).Value)
            Dim strNoteAggiuntive As String
            Dim strTipoPagAggiuntivo As String
            ' A missing note is stored as an empty string, and a missing payment type as "Non
            ' definito".
            If dgRatePagamenti("dgNote", i).Value <> Nothing Then
                strNoteAggiuntive = dgRatePagamenti("dgNote", i).Value
            Else
                strNoteAggiuntive = ""
            End If
            If Not IsDBNull(dgRatePagamenti("dgTipoPagamento", i).Value) Then strTipoPagAggiuntivo = (dgRatePagamenti("dgTipoPagamento", i).Value) Else strTipoPagAggiuntivo = "Non definito"
            If Not IsDBNull(dgRatePagamenti("ColAssegnoIncassato", i).Value) Then blnAssegnoIncassimato = (dgRatePagamenti("ColAssegnoIncassato", i).Value) Else blnAssegnoIncassimato = False
            ' Empty grid dates become null dates instead of failing conversion.
            dtDataRata = ToNullableDate((dgRatePagamenti("dgDataRata", i).Value))
            dtDataPagamento = ToNullableDate((dgRatePagamenti("dgDataPagamento", i).Value))
            dtVersamentoAssegni = ToNullableDate((dgRatePagamenti("ColDataVersAssegni", i).Value))
            blnOpzione = False

            ModSQL_TabPagamenti.SQL_RegistraPagamenti(intIDModPagamento, strAccreditoIn, dtDataRata, dblImportoRata,
                                             blnSaldato, blnEntrata, blnUscita,
                                             intTipoDocumento, strDescrDoc, intIDDoc, strNumFattura, strDataDocumento,
                                             dblImportoTotaleFattura, intIDNominativo, strAnnoFattura,
                                             strAccreditoInConto, dtDataPagamento, dblImportoResiduo,
                                             dblImportoSaldato, intTipoConto, blnBloccato,
                                             intIDBancaAziendale, intIDBancaPagamNominativo, strDescrBanca,
                                             strDescrBancaNominativo, intTipoContoIn, blnAcconto,
                                             strNoteAggiuntive, strTipoPagAggiuntivo, blnOpzione,
                                             dtVersamentoAssegni, blnAssegnoIncassimato, False)

            ' The ID of the payment just written is read back through the document type and ID, so
            ' the journal entry can point to it. This relies on each payment being saved before
            ' this lookup.
            intIDPagamento = ModSQL_TabPagamenti.SQL_UltimoIDPagamRegistrato(intTipoDocumento, intIDDoc)

            ' Se il pagamento che stiamo inserendo è un acconto dobbiamo cambiare la descrizione del documento
            Dim strStatoAcconto As String
            If blnAcconto = True Then
                strStatoAcconto = " - Acconto "
            Else
                strStatoAcconto = Nothing
            End If

            'Scrive la prima nota contabilie
            If blnSaldato = True Then
                Dim intRetStatus As Int32 = 0
                Dim strStato As String
                Dim strTPD As String
                ' The Entrata flag decides whether the entry is recorded as income ("Incasso") or
                ' as an outgoing payment ("Pagamento").
                If blnEntrata = True Then
                    strStato = "Entrata"
                    strTPD = "Incasso - "
                Else
                    strStato = "Uscita"
                    strTPD = "Pagamento - "
                End If
                'Prima Nota Contabilie
                ModSQL_TabPrimaNotaContabile.SQL_RegistraPrimaNOtaContabile(strStato & strStatoAcconto, dtDataPagamento,
                                                                            strTPD & strStatoAcconto & strNomeDocumento & " N° " & strNumFattura & " del " & strDataDocumento,
                                                                            DbDecimal(txtTotImportoPagamento.Text), strAccreditoIn,
                                                                            VariabiliGlobali.intIDUtenteConnesso, intIDBancaAziendale,
                                                                            strDescrBanca, intAnnoDocumento, intIDDoc, strAccreditoInConto,
                                                                            intIDPagamento, intTipoDocumento, intIDNominativo,
                                                                            Trim(txtNomInModifica.Text), intTipoConto, dblImportoSaldato,
                                                                            strTipoPagAggiuntivo, strNoteAggiuntive, intRetStatus,
                                                                            dblAbbuono, dblCommissioni, blnOpzione)
            End If
            'Fine Gestione Prima nota contabile
        Next

        'Aggiorna form origine
        If VerificaFormAperto("Form_RiepilogoSaldo") = True Then
            CType(Owner, Form_RiepilogoSaldo).filtra()
        End If

    End Sub
End Class
