Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each column that opens an editor is tested with its own If, so one click can run every
    ''' branch whose index equals the clicked column. Each editor is modal and receives this form
    ''' plus the row number so it can write its result back into that row. Any exception ends the
    ''' handler with a message and clears bitmodificaInRiga.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try


            Dim NumRigaCliccata As Integer
            Dim ColCliccata As Integer
            Dim nIDArt As Integer
            Dim nIDTipoArt As Integer

            ' With no rows there is no current cell to read, so the handler stops here.
            If dgDettagli.Rows.Count = 0 Then Exit Sub

            ' These two indices are looked up by column name on every click instead of being kept
            ' in fields.
            Dim nCol_ModArticolo As Integer = FnumCol(dgDettagli, "col_ModArticolo")
            Dim nCol_ElencoSconti As Integer = FnumCol(dgDettagli, "StoricoSconti")

            With dgDettagli
                ' Row and column come from the event arguments; a header double-click has no row.
                If e.RowIndex < 0 Then Exit Sub
                ColCliccata = e.ColumnIndex
                NumRigaCliccata = e.RowIndex

                'Modifica Articolo
                If ColCliccata = nCol_ModArticolo Then
                    nIDArt = CInt(dgDettagli.Item(nCol_IDarticolo, NumRigaCliccata).Value)

                    ' An article ID of 0 means the line has no catalogue article, so the item
                    ' editor is not opened.
                    If Not nIDArt = 0 Then

                        ' Remembered so that the same line can be reselected once the modal editor
                        ' returns.
                        Dim intRigaDaMantenereSelezionata As Integer = dgDettagli.CurrentRow.Index
                        'verifico se l'articolo esiste in anagrafica (potrebbe essere stato cancellato dopo essere stato inserito )
                        If cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = " & nIDArt, Nothing) > 0 Then

                            Dim FrmArt As New Form_Articoli

                            ' Without privilege 3 for the connected user the handler ends before
                            ' the item form is shown.
                            If Not verificaPrivilegi(3, VariabiliGlobali.intIDUtenteConnesso) Then
                                Exit Sub
                            End If
                            FrmArt.Text = "Anagrafica Articoli - " & My.Application.Info.Title

                            FrmArt.Owner = Me
                            ' The filter switch is held at 0 while the combo boxes are filled and
                            ' set to 1 only afterwards, so FIltraArticolo runs on fully populated
                            ' combos.
                            FrmArt.AttivaFiltroInCmb = 0
                            FrmArt.PopolaComboBox()
                            FrmArt.AttivaFiltroInCmb = 1
                            FrmArt.FIltraArticolo(nIDArt)
                            FrmArt.MOdalitaMOdificaInDocumento()

                            FrmArt.ShowDialog()

                            bitmodificaInRiga = False


                        Else
                            MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
                            Exit Sub

                        End If
                        ' Clearing row 0 and selecting the remembered row keeps the clicked line
                        ' highlighted after the dialog closes.
                        dgDettagli.Rows(0).Selected = False
                        dgDettagli.Rows(intRigaDaMantenereSelezionata).Selected = True
                    End If
                End If

                ' This branch, like several below, acts only when the clicked link cell itself is
                ' selected.
                If ColCliccata = ncol_ModListino Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("ModListino").Selected = True Then
                        nIDArt = CInt(dgDettagli.Item(nCol_IDarticolo, NumRigaCliccata).Value)
                        Dim nIDCodIva As Integer = CInt(dgDettagli.Item(nCol_IDCodIva, NumRigaCliccata).Value)


                        ' The highlight is reset before the article check, so even a line without
                        ' an article turns white.
                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White
                        If nIDArt = 0 Then Exit Sub

                        Dim frm = New frmModListini

                        frm.Owner = Me
                        ' The price-list editor gets this form and the row index so the chosen
                        ' price can be written back to that line.
                        frm.Inizializza(Me, nIDArt, nIDCodIva, NumRigaCliccata)
                        frm.ShowDialog()
                    End If

                End If

                ' No selection check is made here; the loader opens only for article types 2 and
                ' 3, and any other type does nothing on this column.
                If ColCliccata = ncol_SerialeLotto Then

                    Dim nIDArticolo As Integer = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(nCol_IDarticolo).Value)
                    Dim IDTipoArt As Integer = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDTipologiaArt).Value)
                    Dim IDTipo_Doc As Integer = intTipoDocumento
                    Dim IDMagPArt As Integer = CInt(dgDettagli.Rows(NumRigaCliccata).Cells("colIDMagazzino").Value)
                    ' The quantity is read as Single and passed to the loader as the amount to
                    ' cover with serials or lots.
                    Dim dbQtaArticolo As Single = CSng(dgDettagli.Rows(NumRigaCliccata).Cells("Quantità").Value)

                    If dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDTipologiaArt).Value = 2 _
                        Or dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDTipologiaArt).Value = 3 Then


                        Dim frmSerialeLOtto As New Form_CaricaSerialiLotti
                        frmSerialeLOtto.Owner = Me

                        ' The target row is set with IdentificaRigaDatagrid before ShowDialog, so
                        ' the loader knows which line to fill when the user confirms.
                        frmSerialeLOtto.InizializzaForm(nIDArticolo, IDTipoArt, IDTipo_Doc, IDMagPArt, dbQtaArticolo, Me)

                        frmSerialeLOtto.IdentificaRigaDatagrid(NumRigaCliccata)
                        frmSerialeLOtto.ShowDialog()

                    End If

                End If
                ' Unlike the other branches, the VAT editor opens even when the line's VAT code is
                ' 0.
                If ColCliccata = nCol_AliquotaIVA Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("AliquotaIVA").Selected = True Then

                        Dim nIDCodIVA As Integer = CInt(dgDettagli.Item(nCol_IDCodIva, NumRigaCliccata).Value)

                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White

                        Dim frm = New frmModAliquote

                        frm.Owner = Me
                        frm.Inizializza(Me, nIDCodIVA, NumRigaCliccata)
                        frm.ShowDialog()

                    End If
                End If

                ' The price history needs both an article on the line and a customer ID in
                ' txtIDAnagrafica; either one missing ends the handler.
                If ColCliccata = nCol_StoricoPrz Then
                    nIDArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(nCol_IDarticolo).Value)

                    If nIDArt = 0 Then

                        Exit Sub

                    End If
                    ' An empty customer field ends the handler before CInt is applied to its text.
                    If VerificaLunghezzaNulla.Len2(txtIDAnagrafica.Text) = 0 Then Exit Sub
                    Dim nIDAnagr As Integer = CInt(txtIDAnagrafica.Text)

                    If Not nIDArt = 0 Then

                        Dim FrmElencoSconti As New frmStoricoPrzApplicati
                        FrmElencoSconti.Owner = Me
                        ' The document type is passed along with article, customer and row.
                        FrmElencoSconti.Inizializza(Me, nIDArt, nIDAnagr, NumRigaCliccata, intTipoDocumento)
                        FrmElencoSconti.ShowDialog()
                    Else
                        Exit Sub
                    End If

                End If

                ' Lines whose article type is 99 never open the cost-centre editor.
                If ColCliccata = ncol_CentroDiCosto Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("CentroDiCosto").Selected = True Then
                        Dim numIDCentro As Integer = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDCentroDiCosto).Value)

                        nIDArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(nCol_IDarticolo).Value)
                        nIDTipoArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDTipologiaArt).Value)
                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White

                        If nIDTipoArt = 99 Then
                            Exit Sub
                        Else

                            Dim frm As frmModCntCosto = New frmModCntCosto

                            frm.Owner = Me
                            frm.Inizializza(Me, numIDCentro, NumRigaCliccata)
                            frm.ShowDialog()
                        End If

                    End If
                End If
                ' The account-type dialog opens only when the line already carries a non-zero
                ' account-type ID.
                If ColCliccata = ncol_TipoConto Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("colTipoConto").Selected = True Then
                        Dim numIDTipoConto As Integer = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(
                                nCol_IDTipoConto).Value)

                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White

                        If numIDTipoConto = 0 Then
                            Exit Sub
                        Else
                            Dim frm As New DlgTipoConto
                            frm.Owner = Me
                            ' Data is loaded first; then the dialog is put in choose mode, with
                            ' the pick button shown and the caller and row set, so the chosen type
                            ' can be written back into this row.
                            frm.VisualizzaDati(Nothing)
                            frm.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                            frm.btnScegli.Visible = True
                            frm.FormChiamante = Me
                            frm.numRIgaDgFormChiamante = NumRigaCliccata

                            ' The type combo is preset to "Ricavo" before the dialog is shown.
                            frm.cmbTipologia.Text = "Ricavo"
                            frm.ShowDialog()

                        End If


                    End If
                End If

                ' Only lines with an article open the warehouse editor; the stock is recomputed
                ' after it closes.
                If ColCliccata = nCol_Magazzino Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("Magazzino").Selected = True Then
                        Dim IDMagPAtt As Integer = CInt(dgDettagli.Item("colIDMagazzino", NumRigaCliccata).Value)
                        nIDArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(nCol_IDarticolo).Value)

                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White

                        If nIDArt = 0 Then
                            Exit Sub
                        Else
                            Dim frmMag As New frmModMagazzini()

                            frmMag.Owner = Me
                            frmMag.Inizializza(Me, IDMagPAtt, NumRigaCliccata)
                            frmMag.ShowDialog()

                            If ColCliccata = nCol_Magazzino Then

                                Dim Taglia As String
                                Dim Colore As String
                                Dim LottoSeriale As String
                                Dim DataScad As Date?
                                Dim DataProd As Date?

                                Dim intIdFornRif As Integer

                                ' Warehouse, article and type are read again after the dialog, so
                                ' a warehouse ID changed by the dialog is the one used for the
                                ' stock figure.
                                Dim numIDMagAtt As Integer = CInt(dgDettagli.Item("colIDMagazzino", NumRigaCliccata).Value)
                                nIDArt = CInt(dgDettagli.Item(nCol_IDarticolo, NumRigaCliccata).Value)
                                nIDTipoArt = CInt(dgDettagli.Item(ncol_IDTipologiaArt, NumRigaCliccata).Value)

                                Taglia = CStr(dgDettagli.Item(ncol_Taglia, NumRigaCliccata).Value)
                                Colore = CStr(dgDettagli.Item(ncol_Colore, NumRigaCliccata).Value)
                                LottoSeriale = CStr(dgDettagli.Item(ncol_SerialeLotto, NumRigaCliccata).Value)
                                ' An empty date cell gives a Date? without a value, which is then
                                ' passed to the stock query as Nothing.
                                DataScad = ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, NumRigaCliccata).Value)
                                DataProd = ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, NumRigaCliccata).Value)
                                intIdFornRif = CInt(dgDettagli.Item(ncol_IdFornRif, NumRigaCliccata).Value)

                                dgDettagli.Item("colIDMagazzino", NumRigaCliccata).Value = numIDMagAtt
                                ' Stock is recomputed for this exact combination of article,
                                ' warehouse, type, size, colour, lot, dates (time stripped with
                                ' .Date) and reference supplier; the last argument is always 0
                                ' here.
                                dgDettagli.Item(ncol_Giacenza, NumRigaCliccata).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(
                                    nIDArt, numIDMagAtt, nIDTipoArt, Taglia, Colore, LottoSeriale,
                                    If(DataScad.HasValue, DataScad.Value.Date, CType(Nothing, Object)),
                                    If(DataProd.HasValue, DataProd.Value.Date, CType(Nothing, Object)),
                                    intIdFornRif, 0)

                            End If
                        End If
                    End If
                End If

                ' Lines with an article open the supplier editor only for types 0 and 4. Lines
                ' without an article open the service editor only for type 5, and it is preloaded
                ' with the row's description, unit, account type, VAT code and unit price.
                If ColCliccata = ncol_NomeFornRif Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("NomeFornitoreRif").Selected = True Then
                        nIDArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(nCol_IDarticolo).Value)
                        nIDTipoArt = CInt(dgDettagli.Rows(NumRigaCliccata).Cells(ncol_IDTipologiaArt).Value)
                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White

                        If Not nIDArt = 0 Then
                            If nIDTipoArt = 0 Or nIDTipoArt = 4 Then


                                Dim frm As New frmModFornRif()

                                frm.Owner = Me
                                frm.Inizializza(Me, nIDArt, NumRigaCliccata)
                                frm.ShowDialog()

                            End If
                        Else
                            If nIDTipoArt = 5 Then


                                If IsDBNull(dgDettagli.Item("IdFornRiferimento", NumRigaCliccata).Value) _
                                    Or Len2(CStr(dgDettagli.Item("IdFornRiferimento", NumRigaCliccata).Value)) = 0 Then

                                Else


                                    Dim idFornRif As Integer = CInt(dgDettagli.Item("IdFornRiferimento", NumRigaCliccata).Value)
                                    Dim strNomeFornRif As String = Trim(CStr(dgDettagli.Item("NomeFornitoreRif", NumRigaCliccata).Value))

                                End If
                                If IsDBNull(dgDettagli.Item("col_ImportoCompenso", NumRigaCliccata).Value) _
                                    Or Len2(CStr(dgDettagli.Item("col_ImportoCompenso", NumRigaCliccata).Value)) = 0 Then

                                Else

                                    Dim dImportoCompenso As Decimal = CDec(dgDettagli.Item("col_ImportoCompenso", NumRigaCliccata).Value)


                                End If
                                ' The four-decimal unit price is converted to Decimal and becomes
                                ' the editor's starting amount.
                                Dim changmentiInRiga As Decimal = dgDettagli.Item(nCol_PrzUnit4dec, NumRigaCliccata).Value
                                Dim frmMod As New frmModServizi()

                                frmMod.Owner = Me
                                ' The row index tells the service editor which line to rewrite
                                ' when it closes.
                                frmMod._numRIga = NumRigaCliccata
                                frmMod.strDescrizione = dgDettagli.Item(nCol_Descrizione, NumRigaCliccata).Value
                                frmMod.strUM = dgDettagli.Item(nCol_UnitàM, NumRigaCliccata).Value
                                frmMod.intIDTipoCOnto = CInt(dgDettagli.Item(nCol_IDTipoConto, NumRigaCliccata).Value)
                                frmMod.intIDCOdIva = CInt(dgDettagli.Item(nCol_IDCodIva, NumRigaCliccata).Value)
                                frmMod.valImporto = changmentiInRiga
                                frmMod.ShowDialog()
                            End If
                        End If
                    Else
                        ' A click on this column while its cell is not selected ends the handler.
                        Exit Sub
                    End If
                End If
                ' The discount history needs an article ID and shows the line's description
                ' together with the list.
                If ColCliccata = nCol_ElencoSconti Then
                    If dgDettagli.Rows(NumRigaCliccata).Cells("StoricoSconti").Selected = True Then
                        nIDArt = CInt(dgDettagli.Item(nCol_IDarticolo, NumRigaCliccata).Value)
                        dgDettagli.Rows(NumRigaCliccata).DefaultCellStyle.BackColor = Color.White
                        If nIDArt = 0 Then Exit Sub
                        Dim strDescr As String = CStr(dgDettagli.Item(nCol_Descrizione, NumRigaCliccata).Value)


                        visElencoSconti(nIDArt, strDescr)
                    End If
                End If

            End With
        Catch ex As Exception
            ' Any failure in a branch or in a dialog it opened is shown as a plain message, and
            ' the in-row edit flag is reset.
            MessageBox.Show(ex.Message)
            bitmodificaInRiga = False
        End Try
    End Sub
    ''' <summary>
    ''' Sets a row's warehouse label and ID, then recomputes that row's stock with the same
    ''' arguments the warehouse branch of the double-click handler uses. A row index outside the
    ''' grid is ignored. The label and ID are written before the stock query, so if the query
    ''' throws, the row keeps the new warehouse and its old stock, and an error box is shown.
    ''' </summary>
    Public Sub ModificaMagazzinoInDg(intIDMag As Integer, Descriz As String, numRiga As Integer)
        Try
            If numRiga < 0 OrElse numRiga >= dgDettagli.Rows.Count Then
                Exit Sub
            End If

            ' Warehouse ID 0 shows the generic label; every label ends with "  (Apri...)",
            ' matching the other warehouse cells.
            If intIDMag = 0 Then
                dgDettagli.Item(nCol_Magazzino, numRiga).Value = "Magazzino  (Apri...)"
            Else
                dgDettagli.Item(nCol_Magazzino, numRiga).Value = SafeText(Descriz).Trim & "  (Apri...)"
            End If

            dgDettagli.Item("colIDMagazzino", numRiga).Value = intIDMag

            ' Cells are read through DbInteger and SafeText instead of CInt and CStr, and text
            ' values are trimmed before they reach the stock query.
            Dim nIDTipoArt As Integer = DbInteger(dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value)
            Dim Taglia As String = SafeText(dgDettagli.Item(ncol_Taglia, numRiga).Value).Trim
            Dim Colore As String = SafeText(dgDettagli.Item(ncol_Colore, numRiga).Value).Trim
            Dim LottoSeriale As String = SafeText(dgDettagli.Item(ncol_SerialeLotto, numRiga).Value).Trim
            Dim DataScad As Date? = ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, numRiga).Value)
            Dim DataProd As Date? = ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, numRiga).Value)
            Dim intIdFornRif As Integer = DbInteger(dgDettagli.Item(ncol_IdFornRif, numRiga).Value)
            Dim nIDArt As Integer = DbInteger(dgDettagli.Item(nCol_IDarticolo, numRiga).Value)

            dgDettagli.Item(ncol_Giacenza, numRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(
                nIDArt, intIDMag, nIDTipoArt, Taglia, Colore, LottoSeriale,
                If(DataScad.HasValue, DataScad.Value.Date, CType(Nothing, Object)),
                If(DataProd.HasValue, DataProd.Value.Date, CType(Nothing, Object)),
                intIdFornRif, 0)

        Catch ex As Exception
            MessageBox.Show("Errore durante la modifica del magazzino nella griglia." & vbCrLf &
                                "Dettaglio errore: " & ex.Message,
                                "Errore magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Spreads the requested quantity over the lot rows returned by DSLOttiSerialiRaggr, in the
    ''' order the query gives them. For each lot, the detail rows from DSLOttiSeriali are walked: a
    ''' row with enough stock takes the whole remainder and the method returns, otherwise it takes
    ''' all of its stock and the remainder shrinks. Example: 10 requested, stocks 4 then 8, gives a
    ''' line of 4 and then a line of 6. If the rows hold less stock than requested, the loops end
    ''' after placing all available stock.
    ''' </summary>
    Public Sub InserisciLottiConScadImmediata(
            intIDArt As Integer,
            intIDTipologiaArt As Integer,
            QtaInsDaUtente As Single,
            intIDMagazzino As Integer
    )

        Try

            Dim strSerialeLotto As String = ""
            Dim dataScadLotto As Date? = Nothing
            Dim dtProdLotto As Date? = Nothing
            Dim strNomeFornRif As String = ""
            Dim intIDFornRif As Integer
            Dim SingleQtaDaEvadere As Single
            Dim SingleQtaEvasa As Single
            Dim Singlegiacenza As Single

            ' Passed as the last argument of the grouped lot query.
            Dim intRigaAttuale As Integer = 1


            Dim ds As DataSet = DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, intRigaAttuale)

            SingleQtaEvasa = 0

            ' A wait cursor covers the database loops; every exit path below restores the default
            ' cursor.
            Cursor = Cursors.WaitCursor
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                strSerialeLotto = ds.Tables(0).Rows(i).Item("SerialeLotto")


                ' The remainder is recomputed at the start of each lot from the total already
                ' placed.
                SingleQtaDaEvadere = QtaInsDaUtente - SingleQtaEvasa


                Dim ds3 As DataSet = DSLOttiSeriali(intIDArt, "", False,
                strSerialeLotto, "", Nothing, 2, 0, False, 0)

                For x = 0 To ds3.Tables(0).Rows.Count - 1
                    strSerialeLotto = ds3.Tables(0).Rows(x).Item("SerialeLotto").ToString
                    dtProdLotto = ToNullableDate(ds3.Tables(0).Rows(x).Item("DataProduzioneLotto"))
                    intIDFornRif = ds3.Tables(0).Rows(x).Item("IdFornitoreRiferimento")
                    strNomeFornRif = ds3.Tables(0).Rows(x).Item("NomeFornitoreRiferimento")
                    Singlegiacenza = ds3.Tables(0).Rows(x).Item("Giacenza")

                    dataScadLotto = ToNullableDate(ds3.Tables(0).Rows(x).Item("Scadenza"))

                    ' Stock equal to the remainder still counts as enough, so the method ends on
                    ' this row.
                    If SingleQtaDaEvadere <= Singlegiacenza Then

                        ' An empty grid always gets a new line. Otherwise, when
                        ' verificaIncremQtaNeiDoc returns True, the lot goes through the duplicate
                        ' check, which can merge it into an existing line; when it returns False,
                        ' a new line is always added.
                        If dgDettagli.RowCount = 0 Then
                            InserisciArticoloInRiga(SingleQtaDaEvadere, intIDMagazzino, intIDArt, strSerialeLotto,
                            dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strNomeFornRif, dtProdLotto)
                        ElseIf verificaIncremQtaNeiDoc() = True Then

                            VerificaArticoloSerialeLottoInDatagrid(intIDArt, SingleQtaDaEvadere, intIDMagazzino,
                                                                            strSerialeLotto, dataScadLotto, intIDTipologiaArt,
                                                                            intTipoDocumento, intIDFornRif, strNomeFornRif, dtProdLotto)
                        Else
                            InserisciArticoloInRiga(SingleQtaDaEvadere, intIDMagazzino, intIDArt, strSerialeLotto,
                            dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strNomeFornRif, dtProdLotto)
                        End If
                        ' Exit Sub skips the cursor reset at the end of the method, so the cursor
                        ' is reset here first.
                        Cursor = Cursors.Default
                        Exit Sub
                    Else
                        ' This stock row cannot cover the remainder, so all of its stock is used
                        ' for one line.
                        SingleQtaDaEvadere = Singlegiacenza


                        If dgDettagli.RowCount = 0 Then
                            InserisciArticoloInRiga(SingleQtaDaEvadere, intIDMagazzino, intIDArt, strSerialeLotto,
                            dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strNomeFornRif, dtProdLotto)
                        ElseIf verificaIncremQtaNeiDoc() = True Then

                            VerificaArticoloSerialeLottoInDatagrid(intIDArt, SingleQtaDaEvadere, intIDMagazzino,
                                                                            strSerialeLotto, dataScadLotto, intIDTipologiaArt,
                                                                            intTipoDocumento, intIDFornRif, strNomeFornRif, dtProdLotto)
                        Else
                            InserisciArticoloInRiga(SingleQtaDaEvadere, intIDMagazzino, intIDArt, strSerialeLotto,
                            dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strNomeFornRif, dtProdLotto)
                        End If
                        ' Adding the placed stock and recomputing the remainder moves on to the
                        ' next row. Example: 10 requested and 4 placed leaves 6.
                        SingleQtaEvasa = SingleQtaEvasa + SingleQtaDaEvadere
                        SingleQtaDaEvadere = QtaInsDaUtente - SingleQtaEvasa

                    End If

                Next
            Next

            Cursor = Cursors.Default

        Catch ex As Exception
            ' The cursor is restored before the error is shown, because the exception skipped the
            ' reset at the end of the try block.
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Fills an existing row, intRiga, instead of adding one: quantity, warehouse, lot, dates and
    ''' reference supplier are written, then the row is recalculated and selected. The article type
    ''' is read from ARTICOLI, not from the grid. A warehouse of 0 is replaced by IDMagazzinoPredef
    ''' from TAB_PARAMETRI, or by 1 when that value is also 0.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(QtaInsArticolo As Single,
                                              intIDMagazzino As Integer,
                                              intIDArt As Integer,
                                              strSerialeLOtto As String,
                                              dataScadLottoObj As Object,
                                              ValintIDFornRif As Integer,
                                              ValstrFornRif As String,
                                              dataProdLottoObj As Object,
                                              intRiga As Integer)


        Dim dataScadLotto As Date? = ToNullableDate(dataScadLottoObj)
        Dim dtProdLotto As Date? = ToNullableDate(dataProdLottoObj)
        ' Dates lose their time part; an empty or unconvertible value becomes Nothing in the cell.
        Dim dataScadLottoDate As Object = If(dataScadLotto.HasValue, dataScadLotto.Value.Date, CType(Nothing, Object))
        Dim dataProdLottoDate As Object = If(dtProdLotto.HasValue, dtProdLotto.Value.Date, CType(Nothing, Object))

        Dim intIDTipoArt As Integer = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)

        dgDettagli.Item(nCol_Quantità, intRiga).Value = QtaInsArticolo
        If intIDMagazzino = 0 Then
            Dim magazzinoPredef As Integer
            magazzinoPredef = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

            If magazzinoPredef <> 0 Then
                intIDMagazzino = magazzinoPredef
            Else
                intIDMagazzino = 1
            End If
            Dim strNomeMagazzino As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM " _
                                  & "TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
            ' The warehouse name is looked up in TabMagazzini and trimmed before the "  (Apri...)"
            ' suffix is added.
            dgDettagli.Item(nCol_Magazzino, intRiga).Value = strNomeMagazzino & "  (Apri...)"
        Else
            Dim strNomeMagazzino As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM " _
                                  & "TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))

            dgDettagli.Item(nCol_Magazzino, intRiga).Value = strNomeMagazzino & "  (Apri...)"

        End If
        dgDettagli.Item("colIDMagazzino", intRiga).Value = intIDMagazzino

        ' The cells are formatted for the article type before the lot and date values are written
        ' into them.
        FormattaCellaLottiEScadenze(intRiga, intIDTipoArt)
        FormattaCellaPrezziEImporti(intRiga)

        dgDettagli.Item(ncol_SerialeLotto, intRiga).Value = strSerialeLOtto
        dgDettagli.Item(ncol_DataScadLotto, intRiga).Value = dataScadLottoDate
        dgDettagli.Item(ncol_IDTipologiaArt, intRiga).Value = intIDTipoArt
        dgDettagli.Item("IdFornRiferimento", intRiga).Value = ValintIDFornRif
        dgDettagli.Item("NomeFornitoreRif", intRiga).Value = ValstrFornRif

        dgDettagli.Item("DataProdLotto", intRiga).Value = dataProdLottoDate
        ' Totals are recalculated only after every value on the row is set, then the row is
        ' selected.
        CalcoliInDettagli(intRiga)
        SelezionaRigaInserita(intRiga)

        If VariabiliGlobali.CollectionArtInDoc.Count > 0 Then
            intRiga = intRiga + 1
        End If

    End Sub

    ''' <summary>
    ''' Merges a lot into an existing line when RilevaNumRigaArtSerialeLottoIns returns a row with
    ''' the same article, warehouse and lot text. On a match, type 2 adds a separate line and
    ''' rewrites the found line's quantity unchanged; type 3 asks for confirmation and adds the
    ''' quantity to that line on Yes or stops on No. Any other type rewrites the quantity unchanged.
    ''' Without a match, a new line is added.
    ''' </summary>
    Public Sub VerificaArticoloSerialeLottoInDatagrid(ByVal intIDArt As Integer, ByVal qtaDaInserire As Single,
                                                      ByVal intIDMag As Integer, ByVal strNumSerialeLotto As String,
                                                      ByVal dataScadLottoObj As Object,
                                                      ByVal intIDTipologiaArt As Integer, ByVal intIDTipo_Doc As Integer,
                                                      ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String,
                                                      ByVal dataProdLottoObj As Object)

        Dim dataScadLotto As Date? = ToNullableDate(dataScadLottoObj)
        Dim dtProdLotto As Date? = ToNullableDate(dataProdLottoObj)
        Dim dataScadLottoDate As Object = If(dataScadLotto.HasValue, dataScadLotto.Value.Date, CType(Nothing, Object))
        Dim dataProdLottoDate As Object = If(dtProdLotto.HasValue, dtProdLotto.Value.Date, CType(Nothing, Object))
        Dim dbQta As Single
        Dim RigaPresenteItemSingolo As Integer = 0
        Dim intIDArticoloInGridInserito As Integer = 0
        Dim intIDMagazzInGridInserito As Integer = 0
        Dim strSerialeLottoInGridInserito As String = ""

        ' The returned row index is used directly, and the comparison below decides whether that
        ' row really holds this lot.
        RigaPresenteItemSingolo = RilevaNumRigaArtSerialeLottoIns(intIDArt, intIDMag, strNumSerialeLotto)
        With dgDettagli

            intIDArticoloInGridInserito = CInt(dgDettagli.Item(nCol_IDarticolo, RigaPresenteItemSingolo).Value)
            intIDMagazzInGridInserito = CInt(dgDettagli.Item("colIDMagazzino", RigaPresenteItemSingolo).Value)
            strSerialeLottoInGridInserito = CStr(dgDettagli.Item(ncol_SerialeLotto, RigaPresenteItemSingolo).Value)


            If intIDArt = intIDArticoloInGridInserito And _
                intIDMag = intIDMagazzInGridInserito And _
                strNumSerialeLotto = strSerialeLottoInGridInserito Then
                ' The current quantity is kept so that type 3 can add to it, for example 2 on the
                ' line plus 1 inserted gives 3.
                dbQta = CSng(dgDettagli.Item(nCol_Quantità, RigaPresenteItemSingolo).Value)

                If intIDTipologiaArt = 2 Then
                    InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto,
                                            dataScadLottoDate, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, dataProdLottoDate)
                ElseIf intIDTipologiaArt = 3 Then
                    If MessageBox.Show("Seriali caricati più di una volta! " & vbCrLf &
                         "Vuoi procedere comunque?", My.Application.Info.Title,
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        dbQta = dbQta + qtaDaInserire
                    Else
                        Exit Sub
                    End If
                End If

                ' The stock-discharge flag follows the checkbox every time a line is merged.
                dgDettagli.Item(nCol_Quantità, RigaPresenteItemSingolo).Value = dbQta
                If opzMovimentaMagazzinoSK.Checked Then
                    dgDettagli.Item(nCol_ScaricaMagazzino, RigaPresenteItemSingolo).Value = True
                Else
                    dgDettagli.Item(nCol_ScaricaMagazzino, RigaPresenteItemSingolo).Value = False
                End If
                ' The row is selected first and then recalculated with its new quantity.
                SelezionaRigaInserita(RigaPresenteItemSingolo)
                CalcoliInDettagli(RigaPresenteItemSingolo)
            Else
                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto,
                                        dataScadLottoDate, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, dataProdLottoDate)

            End If
        End With
    End Sub

End Class
