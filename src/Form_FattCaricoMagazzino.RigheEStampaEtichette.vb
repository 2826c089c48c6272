Imports System.Text
Imports System.Net.Mail
Imports ObveVik.Ent_Log
Imports ClosedXML.Excel


Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False and warns when no payment method is chosen in cmbPagamento, or when the first
    ''' instalment row has no payment method id and is not flagged as a deposit. It returns True in
    ''' every other case. Only row 0 of dgRatePagamenti is examined, so later instalments are never
    ''' checked here.
    ''' </summary>
    Public Function TipologiaPagamenti_Inserita() As Boolean
        ' --------------------------------------------------
        ' VERIFICO CHE SIA INSERITA LA TIPOLOGIA DI PAGAMENTO ED AL CONTEMPO LE RATE DI PAGAMENTO
        ' --------------------------------------------------
        If Len2(cmbPagamento.Text) = 0 Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf &
                            "Selezionarla dal menù a tendina e rigenerare i pagamenti nella scheda: Scadenze Pagamenti", "",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return False
        End If

        ' With no instalment rows the check passes on the payment method text alone, so a document
        ' without a generated schedule is still accepted.
        If dgRatePagamenti.RowCount = 0 Then
            ' CONTROLLO SE C'è ALMENNO UNA RATA
            Return True
        End If

        ' A first row with payment method id 0 is accepted when dgAcconto is True. For example, id
        ' 0 with deposit True returns True, while id 0 with deposit False shows the warning and
        ' returns False.
        If dgRatePagamenti("dgIDModPagamento", 0).Value = 0 And dgRatePagamenti("dgAcconto", 0).Value = False Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf & _
                            "Selezionarla dal menù a tendina " & vbCrLf & _
                            "e rigenerare i pagamenti nella scheda: Scadenze Pagamenti.", "", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes the chosen account type into row numRiga: the visible label in ncol_TipoConto and the
    ''' id in nCol_IDTipoConto. An id of 0 shows the generic placeholder text instead of Descriz.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(intID As Integer, Descriz As String, numRiga As Integer)
        If intID = 0 Then
            dgDettagli(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            dgDettagli(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If
        ' The id is written in both branches, so passing 0 also clears any account type previously
        ' stored on the row.
        dgDettagli(nCol_IDTipoConto, numRiga).Value = intID
    End Sub

    ''' <summary>
    ''' Moves the row holding the current cell one position up by taking it out of the grid and
    ''' reinserting it one index earlier. The grid shifts the other rows itself: with rows A,B,C and
    ''' C current (index 2), removing C leaves A,B, and inserting at 1 gives A,C,B.
    ''' </summary>
    Private Sub btnSpostaRigaSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpostaRigaSu.Click
        ' ' ' Cliccando sull'apposito pulsante, la rige selezionata viene 'aumentata' di una unità, così da avere la riga sopra a quella che è attiva.

        Dim updCurRigaIndex As Integer
        ' DEVO IMPOSTARE LA RIGA SELEZIONATA AL MOMENTO DEL CLICK.
        ' ASSICURARSI CHE IL NUMERO RIGA SIA DIVERSO DALLA RIGA 1
        ' DIMINUIRE DI UNO LA RIGA SELEZIO NATA E SOMMARE +1 A QUELLA PRECEDENTE.
        ' SELEZIONARE LA RIGA SPOSTATA.

        If dgDettagli.Rows.Count = 0 Then Exit Sub

        ' A selected cell is required even though the row to move is taken from CurrentCell, not
        ' from the selection.
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")
            Exit Sub
        End If

        updCurRigaIndex = dgDettagli.CurrentCell.RowIndex

        ' The first row (index 0) cannot move up, so the click is ignored silently.
        If updCurRigaIndex <= 0 Then Exit Sub

        ' Blocco la selezione delle altre righe
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Sposto la riga
        Dim row As DataGridViewRow
        row = dgDettagli.Rows(updCurRigaIndex)
        ' The row must be removed before it is inserted again, because a DataGridViewRow that
        ' already belongs to a grid cannot be inserted into it a second time.
        dgDettagli.Rows.Remove(row)
        dgDettagli.Rows.Insert(updCurRigaIndex - 1, row)
        dgDettagli.Rows(updCurRigaIndex - 1).Selected = True
        ' Selecting the Descrizione cell of the moved row keeps the selection on that row after
        ' the reorder, so repeated clicks keep moving the same line.
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, updCurRigaIndex - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, updCurRigaIndex - 1)
        updCurRigaIndex = updCurRigaIndex - 1

        ' Aggiorno e riabilito la selezione pr righe
        dgDettagli.Refresh()
        ' FullRowSelect was needed only during the move. The normal RowHeaderSelect mode is
        ' restored here, and then the current row is selected again because changing the mode can
        ' reset the selection.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Moves the row holding the current cell one position down, mirroring the move-up handler. The
    ''' row is removed at index i and reinserted at i+1: with rows A,B,C and B current (index 1),
    ''' removing B leaves A,C, and inserting at 2 gives A,C,B.
    ''' </summary>
    Private Sub btnSpostaRigaGiù_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpostaRigaGiù.Click
        ' Cliccando sull’apposito pulsante, la rige selezionata viene 'diminuita' di una unità, così da avere la riga sotto a quella attiva.

        ' DEVO IMPOSTARE LA RIGA SELEZIONATA AL MOMENTO SEL CLICK.
        ' ASSICURARSI CHE IL NUMERO RIGA SIA DIVERSO DAL NUMERO DI RIGHE IN DG.
        ' AUMENTARE DI UNO LA RIGA SELEZIONATA E DI UNO QUELLA SUCCESSIVA.
        ' SELEZIONARE LA RIGA SCAMBIATA.

        If dgDettagli.Rows.Count = 0 Then Exit Sub

        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")
            Exit Sub
        End If

        Dim updCurRigaIndex As Integer
        updCurRigaIndex = dgDettagli.CurrentCell.RowIndex

        ' The last row cannot move down. With 5 rows, a current index of 4 meets the >= Count-1
        ' test and the click is ignored.
        If updCurRigaIndex >= dgDettagli.Rows.Count - 1 Then Exit Sub

        ' Blocco la selezioen delle altre righe
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Sposto la  riga
        Dim row As DataGridViewRow
        row = dgDettagli.Rows(updCurRigaIndex)
        dgDettagli.Rows.Remove(row)
        ' The row is removed first, which shifts the rows below it up by one. Index i+1 therefore
        ' lands just after the row that was originally below it.
        dgDettagli.Rows.Insert(updCurRigaIndex + 1, row)
        dgDettagli.Rows(updCurRigaIndex + 1).Selected = True
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, updCurRigaIndex + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, updCurRigaIndex + 1)
        updCurRigaIndex = updCurRigaIndex + 1

        ' Aggiorno e riabilito la selezione pr righe
        dgDettagli.Refresh()
        ' Restores the grid's usual selection mode after the temporary FullRowSelect, then
        ' reselects the current row.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Adds an empty manual line just below the current row, or at the end of the grid when nothing
    ''' is selected. A supplier must already be chosen; VerificaInserimentoFornitore returns False
    ''' otherwise, and the click then does nothing.
    ''' </summary>
    Private Sub btnInsRigaVuota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsRigaVuota.Click
        ' ---------------------------------------------------------------------------------
        ' procedura di aggiornamento dei dati nella riga quando si aggiunge una riga manuale.
        ' --------------------------------------------------------------------------------- 
        ' DEVO INSERIRE LA RIGA COME FATTO IN PRECEDENZA E POSSO ELIMINARLA.

        ' --------------------------------------------------
        ' VERIFICO CHE SIA INSERITO IL FORNITORE
        ' --------------------------------------------------
        If VerificaInserimentoFornitore() = False Then Exit Sub


        ' An empty grid has no current row to insert after, so the first line goes at index 0 and
        ' the method returns without moving the current cell.
        If dgDettagli.Rows.Count = 0 Then
            ' MI MUOVO NELLA RIGA INSERITA PERCHè VADO AD AGGIUNGERE UNA RIGA.
            ' QUESTO PERMETTE DI INSERIRE NEL GRID UNA NUOVA RIGA.
            dgDettagli.Rows.Insert(0)

            ' Every manually inserted line receives the article type id 99, in both this branch
            ' and the general one below.
            dgDettagli.Item(nCol_IDTipologiaArt, 0).Value = 99
            Exit Sub
        End If

        Dim ind As Integer

        ' With no selection, the current cell is moved to the last row first, so the index read
        ' below makes the new line go at the end of the grid.
        If dgDettagli.SelectedCells.Count = 0 Then
            Dim ultRigaIndex As Integer = dgDettagli.RowCount - 1
            dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", ultRigaIndex)
        End If

        ind = dgDettagli.CurrentRow.Index

        ' The new line goes directly after the current row, and the later rows shift down. For
        ' example, with row 2 current the empty line becomes row 3.
        dgDettagli.Rows.Insert(ind + 1)

        dgDettagli.Item(nCol_IDTipologiaArt, ind + 1).Value = 99
        ' Focus moves to the new line's Descrizione cell so the user can type the text straight
        ' away.
        dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", ind + 1)

        dgDettagli.Rows(ind + 1).Selected = True
    End Sub

    ''' <summary>
    ''' Opens the label-printing menu, but only when Registra is False and the grid has at least one
    ''' line.
    ''' </summary>
    Private Sub btnEtichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEtichette.Click

        If Registra = True Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If

        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Nessun articolo inserito", "attenzione")
            Exit Sub
        End If


        ' The menu is placed under the button: X comes from the button's left edge, and Y is
        ' Panel3's top plus the button's height, both in form coordinates because the menu is
        ' shown relative to Me.
        Dim PosX As Integer = btnEtichette.Location.X

        Dim PosY As Integer = Panel3.Location.Y
        Dim htPosY As Integer = btnEtichette.Height
        PosY = PosY + htPosY

        ContextMenuStampaEtichette.Show(Me, PosX, PosY)

    End Sub


    ''' <summary>
    ''' Builds the label dialog from every grid line whose article id is not 0. Each line's
    ''' quantity, size, colour, their ids and the article type are passed unchanged to
    ''' AggiungiEtichetta.
    ''' </summary>
    Private Sub MnuStampA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuStampA4.Click

        Try
            Dim frmStampaEtichette As New StampaEtichettePOS
            frmStampaEtichette.Owner = Me
            frmStampaEtichette.InizializzaParametriStampa()
            Dim intIDAtt As Integer
            ' The quantity cell is converted into an Integer, so VB rounding applies to fractional
            ' quantities. For example, 2.5 becomes 2 and 3.5 becomes 4.
            Dim intQtaDaComp As Integer
            Dim rigaSelez As Integer
            Dim strTaglia As String
            Dim strColore As String
            Dim strIDTaglia As String
            Dim strIDColore As String
            Dim varIDTipologiaArt As String

            For rigaSelez = 0 To dgDettagli.RowCount - 1
                intIDAtt = dgDettagli.Item("IDarticolo", rigaSelez).Value
                intQtaDaComp = dgDettagli.Item("Quantità", rigaSelez).Value

                strTaglia = dgDettagli.Item("Taglia", rigaSelez).Value
                strColore = dgDettagli.Item("Colore", rigaSelez).Value
                strIDTaglia = dgDettagli.Item("IDTaglia", rigaSelez).Value
                strIDColore = dgDettagli.Item("IDColore", rigaSelez).Value
                varIDTipologiaArt = dgDettagli.Item("IDTipologiaArt", rigaSelez).Value

                ' Lines with article id 0, such as empty manual lines, produce no labels.
                If intIDAtt <> 0 Then
                    frmStampaEtichette.AggiungiEtichetta(intIDAtt, Nothing, intQtaDaComp, strTaglia, strColore, strIDTaglia, strIDColore, varIDTipologiaArt)
                End If
            Next

            ' The cursor is reset before ShowDialog, because the modal dialog blocks until it
            ' closes. Any exception also resets the cursor and is shown as a message.
            Me.Cursor = Cursors.Default
            frmStampaEtichette.ShowDialog()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether a barcode is already in _ArrayBarcode, using an exact string comparison. The
    ''' loop always runs through the whole list, and the result is True if any entry matched.
    ''' MnuStampPerEtichette_Click uses it to keep one label row per barcode.
    ''' </summary>
    Public Function VerificaBarcodeInserito(ByVal strCOdiceABarre As String) As Boolean

        Dim Trovato As Boolean = False

        Dim strBarc As String


        For Each strBarc In _ArrayBarcode
            If strCOdiceABarre = strBarc Then
                Trovato = True
            End If
        Next

        VerificaBarcodeInserito = Trovato

    End Function

    ''' <summary>
    ''' Builds an in-memory table of label rows, one per distinct barcode. Each grid line
    ''' contributes its article's master barcode and, for type 4 lines, the barcode of its size and
    ''' colour variant. The table is then handed to the label-creation form.
    ''' </summary>
    Private Sub MnuStampPerEtichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuStampPerEtichette.Click
        Try
            ' VISUALIZZO IL CURSORE POICHE TEMPO DI ELABORAZIONE LUNGO
            ' inizializzo il cursore dopo aver portato in primo piano il form.
            Me.Cursor = Cursors.WaitCursor

            Dim myDSet As New DataSet
            Dim dt As New DataTable

            Dim DColID As DataColumn

            ' The auto-increment, unique ID column gives every label row its own key regardless of
            ' how many articles share a barcode.
            DColID = dt.Columns.Add("ID", Type.GetType("System.Int32"))
            DColID.AllowDBNull = False
            DColID.Unique = True
            DColID.AutoIncrement = True

            dt.Columns.Add(New DataColumn("IDArticolo", GetType(System.Int32)))
            dt.Columns.Add(New DataColumn("SelezionatoPerStampa", GetType(System.Boolean)))
            dt.Columns.Add(New DataColumn("nEticDaStampare", GetType(System.Int32)))
            dt.Columns.Add(New DataColumn("CodiceArticolo", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Descrizione", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Barcode", GetType(System.String)))
            dt.Columns.Add(New DataColumn("PrezzoUnitario", GetType(System.Decimal)))

            dt.Columns.Add(New DataColumn("Taglia", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Colore", GetType(System.String)))

            dt.Columns.Add(New DataColumn("IDTaglia", GetType(System.String)))
            dt.Columns.Add(New DataColumn("IDColore", GetType(System.String)))

            ' VARIBILIE PER RIGA
            Dim intIDAtt As Integer
            Dim intQtaDaComp As Integer
            Dim strCodiceArticolo As String
            Dim strDescrizione As String
            Dim strBarcodeArticolo As String

            Dim varIDListino As Integer
            Dim intTipologiaConto As Integer
            Dim dec_PrzLListino As Decimal
            Dim rowDoc As DataRow

            Dim strTaglia As String
            Dim strColore As String
            Dim strIDTaglia As Integer
            Dim strIDColore As Integer

            ' Prices always come from list 1, through SQL_RicavaPrzListinoIvato.
            varIDListino = 1

            ' The duplicate list is cleared at the start of each run, so barcodes seen in an
            ' earlier run do not suppress labels now. Within one run a repeated barcode is dropped
            ' together with its quantity. For example, article 7 with quantity 3 on one line and
            ' quantity 2 on another yields a single row with nEticDaStampare = 3.
            _ArrayBarcode.Clear()

            For rigaSelez = 0 To dgDettagli.RowCount - 1
                intIDAtt = dgDettagli.Item("IDarticolo", rigaSelez).Value
                intQtaDaComp = dgDettagli.Item("Quantità", rigaSelez).Value

                If intIDAtt <> 0 Then

                    intTipologiaConto = dgDettagli.Item("IDTipologiaArt", rigaSelez).Value
                    strCodiceArticolo = dgDettagli.Item("CodArticolo", rigaSelez).Value
                    strDescrizione = dgDettagli.Item("Descrizione", rigaSelez).Value


                    dec_PrzLListino = SQL_RicavaPrzListinoIvato(intIDAtt, varIDListino)

                    ' Size and colour are reset for each line, so the master-barcode row carries
                    ' empty text and ids of 0. Only the variant row below receives the line's real
                    ' size and colour.
                    strTaglia = ""
                    strColore = ""
                    strIDTaglia = 0
                    strIDColore = 0

                    Dim StrSql As String = "SELECT IDArticolo, Barcode,'' AS Taglia, '' AS Colore, Descrizione, '' AS IDTaglia, '' AS IDColore FROM ARTICOLI WHERE IDArticolo = '" & intIDAtt & "'"
                    Dim dall_ds As New DataSet

                    ' Every row the query returns for this article id is examined, so each
                    ' non-empty barcode among them can add a label row.
                    dall_ds = VariabiliGlobali.cl._DataSet(StrSql, "ARTICOLI")

                    ' ASSEGNO I DATI DATA'BASE IN MEMORIA
                    '------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------
                    ' INSERISCO IL BARCODE PRESO DALLA PRESENTE TABELLA BARCODE ARTICOLI.
                    Dim intX As Integer

                    For intX = 0 To dall_ds.Tables(0).Rows.Count - 1

                        strBarcodeArticolo = dall_ds.Tables(0).Rows(intX).Item("Barcode")

                        Dim VerifBarcodePresente As Boolean = False
                        VerifBarcodePresente = VerificaBarcodeInserito(strBarcodeArticolo)

                        ' An empty barcode or one already collected in this run adds no row.
                        If Len2(strBarcodeArticolo) <> 0 And VerifBarcodePresente = False Then

                            rowDoc = dt.NewRow()

                            rowDoc("IDArticolo") = intIDAtt
                            rowDoc("SelezionatoPerStampa") = True
                            rowDoc("nEticDaStampare") = intQtaDaComp
                            rowDoc("CodiceArticolo") = strCodiceArticolo
                            rowDoc("Descrizione") = strDescrizione
                            rowDoc("Barcode") = strBarcodeArticolo
                            rowDoc("PrezzoUnitario") = dec_PrzLListino
                            rowDoc("Taglia") = strTaglia
                            rowDoc("Colore") = strColore
                            rowDoc("IDTaglia") = strIDTaglia
                            rowDoc("IDColore") = strIDColore

                            ' The barcode is recorded as soon as its row is built, so a later line
                            ' with the same article or variant is skipped.
                            _ArrayBarcode.Add(strBarcodeArticolo)

                            dt.Rows.Add(rowDoc)
                        End If

                    Next

                    ' VERIFICO SE E' UNA RIGA CON TAGLIA COLORE (TIPOLOGIA = 4)
                    If intTipologiaConto = 4 Then
                        ' Type 4 lines also look up their variant barcode in BARCODE_VARIANTI,
                        ' matched on article id, size, colour and size id read from the grid line.
                        strTaglia = dgDettagli.Item("Taglia", rigaSelez).Value
                        strColore = dgDettagli.Item("Colore", rigaSelez).Value
                        strIDTaglia = dgDettagli.Item("IDTaglia", rigaSelez).Value
                        strIDColore = dgDettagli.Item("IDColore", rigaSelez).Value

                        ' The text values go through Apici before being placed in the query, and
                        ' the result is trimmed before the emptiness and duplicate checks.
                        strBarcodeArticolo = Trim(cl.sqlScalar_str("SELECT Barcode FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDAtt & "' AND Taglia ='" & Apici(strTaglia) & "' AND Colore= '" & Apici(strColore) & "' AND IDTaglia ='" & strIDTaglia & "'"))
                        Dim VerifBarcodePresente As Boolean = False
                        VerifBarcodePresente = VerificaBarcodeInserito(strBarcodeArticolo)

                        If Len2(strBarcodeArticolo) <> 0 And VerifBarcodePresente = False Then

                            rowDoc = dt.NewRow()

                            rowDoc("IDArticolo") = intIDAtt
                            rowDoc("SelezionatoPerStampa") = True
                            rowDoc("nEticDaStampare") = intQtaDaComp
                            rowDoc("CodiceArticolo") = strCodiceArticolo
                            rowDoc("Descrizione") = strDescrizione
                            rowDoc("Barcode") = strBarcodeArticolo
                            rowDoc("PrezzoUnitario") = dec_PrzLListino
                            rowDoc("Taglia") = strTaglia
                            rowDoc("Colore") = strColore
                            rowDoc("IDTaglia") = strIDTaglia
                            rowDoc("IDColore") = strIDColore

                            dt.Rows.Add(rowDoc)

                            _ArrayBarcode.Add(strBarcodeArticolo)
                        End If

                    End If
                End If
            Next rigaSelez

            myDSet.Tables.Add(dt)

            Me.Cursor = Cursors.Default

            ' When no line produced a barcode, the user is told and no form opens.
            If myDSet.Tables(0).Rows.Count = 0 Then
                MessageBoxAutoClose.Show("Nessun Barcode associato all'articolo", "attenzione")

            Else
                ' The label-creation form receives both the dataset and the table inside it.
                AperturaForm.visCreaEtichetteDaCaricoMag(Me, myDSet, dt)
            End If

        Catch ex As Exception
            ' Any failure, including a grid value that cannot be converted into these variables,
            ' is shown as a message, and the wait cursor is cleared.
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the number of grid lines. The RowsAdded and RowsRemoved handlers below keep it
    ''' current, so moving a row (remove then insert) updates the count twice and ends on the same
    ''' number.
    ''' </summary>
    Public Sub TotRigheInDatagrid()
        lblNumRighe.Text = "N.voci: " & dgDettagli.RowCount
    End Sub

    Private Sub dgDettagli_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub


    ''' <summary>
    ''' Checks for a duplicate supplier invoice on every keystroke, but only when bitAvviaFiltro is
    ''' True and the document type is not 15. A match turns the label dark red, and no match
    ''' restores the normal text.
    ''' </summary>
    Private Sub txtNumFatt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumFatt.TextChanged
        If bitAvviaFiltro = False Then Exit Sub

        If intTipoDocumento = 15 Then Exit Sub


        ' -----------------------------------------------------------
        ' VERIFICA SE ESISTE ABBINATA LA STESSA DATA E STESSO NUMERO DI FATTURA
        ' -----------------------------------------------------------
        If SQL_VerifEsistFatturaFornitore(False) Then
            lblNumFattForn.Text = "N° Fatt. Esistente!"
            lblNumFattForn.BackColor = Color.DarkRed
        Else
            lblNumFattForn.Text = "N° Fatt. Fornitore"
            lblNumFattForn.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' The same duplicate check runs when the invoice date changes. Unlike the number handler, it
    ''' does not wait for bitAvviaFiltro, so both fields drive the same warning label.
    ''' </summary>
    Private Sub dteDataFattura_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDataFattura.ValueChanged
        If intTipoDocumento = 15 Then Exit Sub
        ' -----------------------------------------------------------
        ' VERIFICA SE ESISTE ABBINATA LA STESSA DATA E STESSO NUMERO DI FATTURA
        ' -----------------------------------------------------------
        If SQL_VerifEsistFatturaFornitore(False) Then
            lblNumFattForn.Text = "N° Fatt. Esistente!"
            lblNumFattForn.BackColor = Color.DarkRed
        Else
            lblNumFattForn.Text = "N° Fatt. Fornitore"
            lblNumFattForn.BackColor = Color.Transparent
        End If

    End Sub


    ''' <summary>
    ''' The line-editing buttons are shown only while the tab named TabDettagliDocumento is
    ''' selected, and hidden on every other tab. The test uses the tab's Name, not its caption.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Dim TabnameSeleziona As String = TabControl1.SelectedTab.Name
        If TabnameSeleziona = "TabDettagliDocumento" Then
            btnColonne.Visible = True
            btnSpostaRigaSu.Visible = True
            btnSpostaRigaGiù.Visible = True
            btnInsRigaVuota.Visible = True
            btnEtichette.Visible = True
            btnElimina.Visible = True
        Else
            btnColonne.Visible = False
            btnSpostaRigaSu.Visible = False
            btnSpostaRigaGiù.Visible = False
            btnInsRigaVuota.Visible = False
            btnEtichette.Visible = False
            btnElimina.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills row intRiga of the grid for an article received with a serial or lot number. It writes
    ''' the quantity, warehouse, lot, expiry date, article type and production date, then formats
    ''' the row and recalculates it. The article type is read from ARTICOLI by id.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(ByVal QtaInsArticolo As Decimal,
                                              ByVal intIDMagazzino As Integer,
                                              ByVal intIDArt As Integer,
                                              ByVal strSerialeLOtto As String,
                                              ByVal strDataScad As String,
                                              ByVal ValintIDFornRif As Integer,
                                              ByVal ValstrFornRif As String,
                                              ByVal strDataProdLotto As String,
                                              ByVal intRiga As Integer)


        Dim varIDTipologiaArt As Integer

        varIDTipologiaArt = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo ='" & intIDArt & "'", Nothing)

        dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo
        ' A warehouse id of 0 falls back to IDMagazzinoPredef from TAB_PARAMETRI, and if that is
        ' also 0, to warehouse 1. Either way the warehouse name is looked up and shown with the "
        ' (Apri...)" suffix.
        If intIDMagazzino = 0 Then

            Dim MagazzDefault As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
            If MagazzDefault <> 0 Then
                intIDMagazzino = MagazzDefault
            Else
                intIDMagazzino = 1
            End If

            Dim strNomMagazz As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagazzino & "'"))
            dgDettagli(nCol_Magazzino, intRiga).Value = strNomMagazz & "  (Apri...)"

        Else

            Dim strNomMagazz As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagazzino & "'"))
            dgDettagli(nCol_Magazzino, intRiga).Value = strNomMagazz & "  (Apri...)"

        End If

        ' The numeric warehouse id is stored in its own column, separate from the visible name.
        dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino

        ' The lot and price cells are formatted for the article type before the lot and expiry
        ' values are written into them.
        FormattaCellaLottiEScadenze(intRiga, varIDTipologiaArt)
        FormattaCellaPrezziEImporti(intRiga)

        dgDettagli(nCol_SerialeLotto, intRiga).Value = strSerialeLOtto
        dgDettagli(ncol_DataScadLotto, intRiga).Value = strDataScad
        dgDettagli(nCol_IDTipologiaArt, intRiga).Value = varIDTipologiaArt

        dgDettagli("DataProdLotto", intRiga).Value = strDataProdLotto

        ' Row totals are computed only after every value is in place, and then the row is
        ' selected.
        CalcoliInDettagli(intRiga)
        SelezionaRigaInserita(intRiga)

        If CollectionArtInDoc.Count > 0 Then
            intRiga = intRiga + 1
        End If

    End Sub

    ''' <summary>
    ''' After the invoice date is validated, the instalments collection is rebuilt, but only while
    ''' Registra is True.
    ''' </summary>
    Private Sub dteDataFattura_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDataFattura.Validated
        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Spreads what is still owed over the unpaid instalments. It subtracts the paid ones from the
    ''' VAT-inclusive total and divides the rest equally. For example, a total of 1000 with 300 paid
    ''' and three unpaid rows gives each unpaid row 233.333…, with no rounding applied here.
    ''' </summary>
    Public Sub RIcalcolaRAteNonSaldate()
        Dim dbl_saldoSaldate As Decimal
        Dim dbl_imptoRata As Decimal
        Dim dbl_nuovoImp As Decimal
        Dim dblResto As Decimal

        ' The total is read from the text box with CDec, so text that is not a number raises an
        ' exception from this method.
        Dim dbl_Totale As Decimal = CDec(txtTotIvato.Text)

        Dim intNonSaldate As Integer = 0

        ' The first pass counts unpaid rows and adds up the amounts of the rows marked dgSaldato.
        For intR As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1


            If dgRatePagamenti("dgSaldato", intR).Value = False Then
                intNonSaldate = intNonSaldate + 1
            Else
                dbl_imptoRata = dgRatePagamenti("dgImportoRata", intR).Value
                dbl_saldoSaldate = dbl_saldoSaldate + dbl_imptoRata
            End If
        Next

        dblResto = dbl_Totale - dbl_saldoSaldate



        ' When nothing is left to pay or there are no unpaid rows, the unpaid rows are deleted.
        ' For example, with a total of 500 and 600 already paid, every unpaid row goes.
        If dblResto > 0 And intNonSaldate <> 0 Then
            dbl_nuovoImp = dblResto / intNonSaldate
            ' CALcolo il nuovo importo rata se non è completamente saldata.
            For intA As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1

                If dgRatePagamenti("dgSaldato", intA).Value = False Then
                    dgRatePagamenti("dgImportoRata", intA).Value = dbl_nuovoImp
                End If

            Next
        Else
            ' Rows are removed from the last index down to 0, so deleting a row never shifts an
            ' index still to be visited.
            For intA As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1

                If dgRatePagamenti("dgSaldato", intA).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(intA))
                End If
            Next

        End If

        ' The payment balance is recomputed after the amounts change.
        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' Opens the scanning dialog for this document. The dialog receives the supplier's folder, this
    ''' form's name, the document id intIDFattura and the table name TabDocumenti.
    ''' </summary>
    Private Sub btnAcquisisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcquisisci.Click
        Dim IDAnagrafica As Integer

        ' With no supplier entered, id 0 is passed to _pathcartellaNominativo.
        If Len2(txtIDFornitore.Text) = 0 Then
            IDAnagrafica = 0
        Else
            IDAnagrafica = txtIDFornitore.Text
        End If

        Dim strCartellaCliente As String = _pathcartellaNominativo(IDAnagrafica)

        Dim frmAcquisisciDoc As New frmScansiona()

        frmAcquisisciDoc.Owner = Me

        frmAcquisisciDoc._NomeFormPadre = Me.Name
        frmAcquisisciDoc._strCartellaCLiente = strCartellaCliente
        frmAcquisisciDoc._intIDTabella = intIDFattura
        frmAcquisisciDoc._NomeTabella = "TabDocumenti"

        frmAcquisisciDoc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Restricts typing in the quantity, price and discount cells to numbers. Digits, key codes 8,
    ''' 24, 44, 45 and 46 pass, and every other character becomes Chr(0).
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' IMPOSTO COLONNE PER LE IVA INCLUSE 0 O NO IVATA ED LE QTA.
        If dgDettagli.CurrentCell.ColumnIndex = nCol_Quantità Or
           dgDettagli.CurrentCell.ColumnIndex = ncol_PrzIvaEscl Or
           dgDettagli.CurrentCell.ColumnIndex = ncol_PrzIvaIncl Or
           dgDettagli.CurrentCell.ColumnIndex = nCol_Sconto1 Or
           dgDettagli.CurrentCell.ColumnIndex = nCol_Sconto2 Or
           dgDettagli.CurrentCell.ColumnIndex = nCol_Sconto3 Then

            Dim tb As TextBox = CType(sender, TextBox)

            AddHandler tb.KeyPress, AddressOf TextBox_KeyPress

            Dim i As Short = Asc(e.KeyChar)

            'Escludo il tasto CANC
            If i < Asc("0") And Not i = 24 And Not i = 8 And Not i = 44 And Not i = 45 And Not i = 46 Then
                i = 0

            ElseIf i > Asc("9") Then
                i = 0

            End If

            ' A full stop is turned into a comma. For example, typing "." after "12" produces
            ' "12,".
            If e.KeyChar = "." Then i = 44
            'Consento l'inserimento di una virgola solo se non ne è già stata inserita una
            If i = 44 And tb.Text.IndexOf(",") >= 0 Then i = 0

            If i = 45 And tb.Text.IndexOf("-") >= 0 Then i = 0

            e.KeyChar = Chr(i)

            RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPress

        End If

    End Sub

    ''' <summary>
    ''' Previews the saved document. It first requires an id other than 0, then compares the stored
    ''' TotaleImponibile with the taxable total on screen, so a document changed but not saved is
    ''' refused.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnteprimaStampa.Click
        Dim varID As Integer = System.Convert.ToInt32(txtIDFattura.Text)

        If varID = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If


        'VERIFICO LE MODIFICHE AL DOCUMENTO SE SONO STATE SALVATE OPPURE NO.
        Try
            ' Any error while comparing totals is ignored and the preview goes ahead.
            Dim ultimoTotale As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & varID & "'")

            If ultimoTotale <> System.Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If

        Catch ex As Exception

        End Try

        AnteprimaStampaFattura(varID)

    End Sub

    ''' <summary>
    ''' The preview prints VAT-inclusive prices when opzInsPrzIvato is checked. It passes exemption
    ''' mode 0 and the current document type, then shows StampaDoc modally.
    ''' </summary>
    Public Sub AnteprimaStampaFattura(intIDDoc As Integer)
        Dim intIDModEsenzione As Integer = 0
        Dim strTipoStampa As Boolean = opzInsPrzIvato.Checked

        Dim frmAnteprimaStampa As New StampaDoc()

        frmAnteprimaStampa.StampaDocumento(intIDDoc, "", strTipoStampa, intIDModEsenzione, intTipoDocumento, Nothing, True, 0)
        frmAnteprimaStampa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moving the form closes an open dlgArticoli, or if that is not open, dlgAnagrafica. Only one
    ''' of the two is closed per Move event.
    ''' </summary>
    Private Sub Form_FattCaricoMagazzino_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgArticoli") = True Then
            ChiusuraForm_PerNome("dlgArticoli")
        ElseIf VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        End If

    End Sub

    ''' <summary>
    ''' The description box is tinted light yellow while the mouse is over it and returns to white
    ''' when the mouse leaves.
    ''' </summary>
    Private Sub txtDescrArticolo_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrArticolo.MouseMove
        txtDescrArticolo.BackColor = Color.LightYellow
    End Sub

    Private Sub txtDescrArticolo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrArticolo.MouseLeave
        WhiteColor(txtDescrArticolo)
    End Sub

    ''' <summary>
    ''' Fills the quick-entry fields for article intIDArt. It sets the VAT code, the supplier price
    ''' with and without VAT, and the warehouse combo. It runs only while bitAvviaFiltro is True,
    ''' and any exception is silently ignored, leaving the fields as they were.
    ''' </summary>
    Public Sub txtInserimentorapido(ByVal intIDArt As Integer)

        Dim dbl_PrezzoFornitore As Decimal
        Dim dbl_PrezzoFornitoreIvato As Decimal

        Try
            If bitAvviaFiltro = False Then Exit Sub

            Dim intIDMagazzino As Integer
            Dim intIDCodIva As Integer
            Dim VarIDListino As Integer = 0

            ' The supplier id is placed in VariabiliGlobali.intIDCliente. This shared value is
            ' then used for the customer-default VAT lookups below.
            VariabiliGlobali.intIDCliente = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)


            ' An empty description forces the article id to 0, so the later queries find no
            ' article.
            If VerificaLunghezzaNulla.Len2(txtDescrArticolo.Text) = 0 Then
                intIDArt = 0
                txtIDArticolo.Text = intIDArt
            Else
                ' VALORIZZO L'ID DEL CLIENTE PER ESSERE USATO NEI CALCOLI.
                txtIDArticolo.Text = intIDArt
            End If

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
            ' VERIFICO SE IL CLIENTE HA SELEZIONATO IVA PREDEFINITA
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
            Dim bitIvaPred As Boolean

            bitIvaPred = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = " & VariabiliGlobali.intIDCliente)

            ' When the supplier has a default VAT code it wins. Otherwise the code comes from
            ' TabListiniPrezzi for list 0.
            If bitIvaPred = True Then
                intIDCodIva = SQL_IvaPredefinitaCliente(VariabiliGlobali.intIDCliente)
            Else
                intIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt & " AND IDListino = " & VarIDListino, Nothing)
            End If

            Dim StrSql6 As String = " Select PrezzoFornitore, PrezzoFornitoreIvato, Sc1Forn, Sc2Forn, Sc3Forn  FROM ARTICOLI WHERE IDArticolo = " & intIDArt


            Dim dsUltPrz As SqlClient.SqlDataReader
            dsUltPrz = cl._command_for_SqlDataReader(StrSql6).ExecuteReader(CommandBehavior.CloseConnection)
            Try


            ' ClassUltimoPrezzo computes the prices from each row the reader returns. If several
            ' rows came back, the last one's values would remain.
            While dsUltPrz.Read()

                Dim classeUltPrzZ As ClassUltimoPrezzo = New ClassUltimoPrezzo()

                ' IMPOSTO I PARAMETRI PER VALORIZZARE L'EVENTUALE PREZZO ULTIMO UTILIZZATO.
                ' -----------------------------------------------------------------------------------------------------
                classeUltPrzZ.IntTipoDocumento = intTipoDocumento
                classeUltPrzZ.IntIDCliente = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
                classeUltPrzZ.IntIDFornitore = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
                classeUltPrzZ.IntIDArticolo = intIDArt
                classeUltPrzZ.BitIVAPredefinita = bitIvaPred
                classeUltPrzZ.IntIDCIva = intIDCodIva
                classeUltPrzZ.IntIDListino = VarIDListino
                ' -----------------------------------------------------------------------------------------------------

                classeUltPrzZ.ValorizzaPrezzi(dsUltPrz)

                dbl_PrezzoFornitore = classeUltPrzZ.ValprzUnit
                dbl_PrezzoFornitoreIvato = classeUltPrzZ.ValprzUnitIvato
                ' The VAT code returned by the price class replaces the list code only when the
                ' supplier has no default.
                If bitIvaPred = False Then
                    intIDCodIva = classeUltPrzZ.IntIDCIva
                End If

            End While
            Finally
                dsUltPrz.Close()
            End Try

            ' RACCOLGO L'ID DEL MAGAZZINO ASSOCIATO A QUELL'ARTICOLO
            intIDMagazzino = cl._sqlScalar_int("Select IDMagazzinoAssociato FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
            ' SE INSERITO ASSEGNO IL CODICE MAGAZZINO ALL'ARTICOLO
            If intIDMagazzino <> 0 Then
                ' The warehouse follows the same fallback as InserisciArticoloSerialeInRiga: the
                ' article's own warehouse, then IDMagazzinoPredef, then 1.
                cmbMagazzino.SelectedValue = intIDMagazzino
            Else
                ' SENON INSERITO, ASSEGNO IL PREDEFINITO, O IL NUMERO 1
                Dim MagazzDefault As Integer = cl._sqlScalar_int("Select IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                If MagazzDefault <> 0 Then
                    cmbMagazzino.SelectedValue = MagazzDefault
                Else
                    cmbMagazzino.SelectedValue = 1
                End If
            End If

            ' PER ASSEGNARE TUTTI I DECIMALI ALL'ARTICOLO
            txtPrz4Dec.Text = dbl_PrezzoFornitore

            ' txtPrz4Dec keeps the unrounded price, while the visible fields are formatted to the
            ' configured number of decimals. For example, 12.34567 with 2 decimals shows as 12.35.
            txtPrezzo.Text = FormatNumber(dbl_PrezzoFornitore, SQL_intNumDecPrz())
            txtPrezzoIvato.Text = FormatNumber(dbl_PrezzoFornitoreIvato, SQL_intNumDecPrz())

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The supplier box is tinted yellow while it has focus and returns to white when focus leaves.
    ''' </summary>
    Private Sub txtNomInModifica_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(txtNomInModifica)
    End Sub

    ''' <summary>
    ''' Backspace clears the whole supplier, not one character: the name, the id, intIDFornitore and
    ''' the supplier filter are all reset. The Down arrow opens the search dialog, seeded with the
    ''' typed text or with Nothing when the box is empty.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode

            Case Keys.Back
                txtNomInModifica.Text = Nothing
                txtIDFornitore.Text = Nothing
                intIDFornitore = 0
                FiltraDatiFornitore(0)

            Case Keys.Down
                If VerificaLunghezzaNulla.Len2(txtNomInModifica.Text) = 0 Then
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)
                End If
        End Select
    End Sub

End Class
