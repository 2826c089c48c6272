Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets which tabs and lot, serial, size and initial-stock controls are available for an
    ''' article type. Everything is first reset to a common state, and then the Select adjusts it
    ''' for the type. Types 0 to 5 each have a case. Any other value keeps only the reset and leaves
    ''' the tab pages as they are.
    ''' </summary>
    Public Sub SelezionaTipologiaArticolo(intIDTipologiaArt As Integer)
        If Registra = False Then
            Dim intIDArtic As Integer = CInt(SQL_RicavaIDTipologiaArticolo(txtIDArticolo.Text))
        End If

        ' Reset: lot and serial entry and both date pairs start disabled, so each case only has to
        ' enable what it needs.
        txtLottoSeriale.Enabled = False
        btnApriElencoSerialiLotti.Enabled = False
        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataProdLotto.Enabled = False
        dteDataProd.Enabled = False

        ' The size panel is closed and the chosen size type is cleared. Only case 4 opens the
        ' panel again.
        panTipoTaglie.Enabled = False
        cmbTipoDiTaglia.Text = Nothing

        ' The initial-stock controls start enabled because only type 5 turns them off. The reset
        ' also re-enables panCaricoIniziale, which case 4 disables.
        panCaricoIniziale.Enabled = True
        txtQtaCaricoIniziale.Enabled = True
        cmbFornitoreXPrimoCarico.Enabled = True
        btnSelFornitorePrCarico.Enabled = True
        btnCaricoRapido.Enabled = True


        Select Case intIDTipologiaArt
            Case 0
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                TabPanello.TabPages.Remove(TabTaglieEColori)
            Case 1
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabTaglieEColori)
                ' The Contains check before Add keeps the production tab from being added twice
                ' when the type is selected again.
                If TabPanello.TabPages.Contains(TabProduzione) = False Then
                    TabPanello.TabPages.Add(TabProduzione)
                End If

                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False
            ' Types 2 and 3 show both the production tab and the lot/serial tab. The inner If then
            ' splits the date handling between them.
            Case 2, 3 'lotto e seriale      
                TabPanello.TabPages.Remove(TabTaglieEColori)
                If TabPanello.TabPages.Contains(TabProduzione) = False Then
                    TabPanello.TabPages.Add(TabProduzione)
                End If

                If TabPanello.TabPages.Contains(TabSerialiLotti) = False Then
                    TabPanello.TabPages.Add(TabSerialiLotti)
                End If

                ' Lots (2) enable code entry, the expiry date and the production date, title the
                ' code column "Lotto" and show the Scadenza column. Serials (3) enable only the
                ' code, title it "Num. Seriale" and hide Scadenza.
                If intIDTipologiaArt = 2 Then
                    'lotti
                    txtLottoSeriale.Enabled = True
                    btnApriElencoSerialiLotti.Enabled = True
                    txtDataScadenza.Enabled = True
                    dteDataScad.Enabled = True

                    txtDataProdLotto.Enabled = True
                    dteDataProd.Enabled = True
                    dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Lotto"
                    dgElencoSerialiLotti.Columns("Scadenza").Visible = True
                Else

                    txtLottoSeriale.Enabled = True
                    btnApriElencoSerialiLotti.Enabled = True
                    txtDataScadenza.Enabled = False
                    dteDataScad.Enabled = False

                    txtDataProdLotto.Enabled = False
                    dteDataProd.Enabled = False

                    dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Num. Seriale"
                    dgElencoSerialiLotti.Columns("Scadenza").Visible = False
                End If
            ' The size/colour type swaps both lot and production tabs for the sizes tab. It also
            ' disables the whole initial-load panel and enables the size-type panel.
            Case 4
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                If TabPanello.TabPages.Contains(TabTaglieEColori) = False Then
                    TabPanello.TabPages.Add(TabTaglieEColori)
                End If
                panCaricoIniziale.Enabled = False
                panTipoTaglie.Enabled = True
            ' Type 5 removes every optional tab and disables code entry, the dates and all
            ' initial-stock controls, including the supplier picker.
            Case 5
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                TabPanello.TabPages.Remove(TabTaglieEColori)

                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtQtaCaricoIniziale.Enabled = False
                cmbFornitoreXPrimoCarico.Enabled = False
                btnSelFornitorePrCarico.Enabled = False
                btnCaricoRapido.Enabled = False

                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the lot or serial stock grid for one article and writes the total of its Giacenza
    ''' column into txtTotGiacSkLottiSeriali. It returns straight away for article id 0 or for any
    ''' type other than 2 (lots) or 3 (serials). The two option buttons decide the grouping sent to
    ''' DSLOttiSeriali and which supplier columns are bound.
    ''' </summary>
    Public Sub FiltraSerialiLottiXIDArticolo(intIDArt As Integer, intIDTipologiaArt As Integer)

        If intIDArt = 0 Or (intIDTipologiaArt <> 2 And intIDTipologiaArt <> 3) Then Exit Sub

        Dim intTipoVis As Integer
        ' The grouping flag sent to DSLOttiSeriali is 1 when grouping by expiry date and 0
        ' otherwise.
        If opzRaggruppaPerDataScad.Checked = True Then
            intTipoVis = 1
        Else
            intTipoVis = 0
        End If

        Dim booVisFornitori As Boolean

        ' With suppliers shown, the grid binds the reference-supplier id and name and hides
        ' UltimoFornitore. Otherwise it binds the last supplier and hides the reference name.
        ' SerialeLotto fills the leftover width in both layouts.
        If opzVisFornitori.Checked = True Then
            booVisFornitori = True
            dgElencoSerialiLotti.Columns("IdForRiferimento_").DataPropertyName = "IdFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").DataPropertyName = "NomeFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = True
            dgElencoSerialiLotti.Columns("UltimoFornitore").Visible = False
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            opzVisFornitori.Checked = False
            booVisFornitori = False
            dgElencoSerialiLotti.Columns("IDAnagrafica").DataPropertyName = "IDAnagraficaFornitore"
            dgElencoSerialiLotti.Columns("UltimoFornitore").DataPropertyName = "UltimoFornitore"
            dgElencoSerialiLotti.Columns("UltimoFornitore").Visible = True
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = False
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End If

        Dim DS10 As DataSet = Nothing
        If intIDTipologiaArt = 2 Then 'lotti
            lblNumSerLotto.Text = "Codice Lotto"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Lotto"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = True
            DS10 = DSLOttiSeriali(intIDArt, "", False, "", "", Nothing, 2, 0, booVisFornitori, intTipoVis)
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DS10
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        ElseIf intIDTipologiaArt = 3 Then 'seriali
            lblNumSerLotto.Text = "Numero Seriale"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Num. Seriale"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = False

            DS10 = DSLOttiSeriali(intIDArt, "", False, "", "", Nothing, 3, 0, booVisFornitori, intTipoVis)
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DS10
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        End If


        dgElencoSerialiLotti.AutoGenerateColumns = False

        ' Sums Giacenza over every row of the dataset's first table and shows it with one decimal.
        ' For example, rows of 2.5, 4 and 1 show 7.5.
        Dim sngTotGiacenza As Single
        For i = 0 To DS10.Tables(0).Rows.Count - 1
            sngTotGiacenza = sngTotGiacenza + DS10.Tables(0).Rows(i)("Giacenza")
        Next
        txtTotGiacSkLottiSeriali.Text = FormatNumber(sngTotGiacenza, 1)

    End Sub
    ''' <summary>
    ''' Opens the full lot or serial list for the loaded article. It needs a saved article id and
    ''' does nothing for types other than 2 and 3.
    ''' </summary>
    Private Sub btnApriElencoSerialiLotti_Click(sender As System.Object, e As System.EventArgs)
        Dim intIDTipo1 As Integer
        Dim strDescr As String
        intIDTipo1 = _RicavaIDTipologiart()

        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o caricare prima l'articolo!", "Attenzione")
            Exit Sub
        End If
        ' The article id text is converted to Integer implicitly, so this runs only after the
        ' empty-text check above has passed.
        Dim intIDAr As Integer = txtIDArticolo.Text
        strDescr = Trim(txtDescrizione.Text)
        If intIDTipo1 = 2 Then
            visElencoSerialiLotto(Me, intIDAr, intIDTipo1, 0, strDescr)
        ElseIf intIDTipo1 = 3 Then
            visElencoSerialiLotto(Me, intIDAr, intIDTipo1, 0, strDescr)
        End If

    End Sub


    ''' <summary>
    ''' Keeps the production-date text box in step with its picker by copying the picker's formatted
    ''' Text.
    ''' </summary>
    Private Sub dteDataProd_ValueChanged(sender As System.Object, e As System.EventArgs)
        txtDataProdLotto.Text = dteDataProd.Text
    End Sub


    Private Sub txtDataProdLotto_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtDataProdLotto)
    End Sub


    Private Sub txtDataProdLotto_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtDataProdLotto)
    End Sub

    ''' <summary>
    ''' Copies the picker's Date Value into the expiry text box, so the text comes from the implicit
    ''' Date-to-String conversion, not the picker's display format.
    ''' </summary>
    Private Sub dteDataScad_ValueChanged(sender As System.Object, e As System.EventArgs)
        txtDataScadenza.Text = dteDataScad.Value
    End Sub

    Private Sub btnVisDettLottoSeriale_Click(sender As System.Object, e As System.EventArgs) Handles btnVisDettLottoSeriale.Click
        visDettLottiSerialeSelezionato()
    End Sub


    Private Sub dgElencoSerialiLotti_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgElencoSerialiLotti.DoubleClick
        visDettLottiSerialeSelezionato()
    End Sub

    ''' <summary>
    ''' Opens the detail editor for the selected lot or serial row, then reloads the grid so any
    ''' changes show. The code is read from column 1, and for lots the expiry is read from column 4.
    ''' Both indexes depend on the designer column order.
    ''' </summary>
    Public Sub visDettLottiSerialeSelezionato()
        If dgElencoSerialiLotti.RowCount = 0 Then Exit Sub

        ' The warehouse comes from the warehouse combo's SelectedValue and is passed to the detail
        ' form with the article and code.
        Dim intIDMagazzino As Integer = CInt(cmbMagazzino.SelectedValue)
        Dim strSerialeLotto As String
        Dim intIDArticolo As Integer = txtIDArticolo.Text
        Dim intColDatagrid As Integer = dgElencoSerialiLotti.CurrentCell.ColumnIndex
        Dim intRigaDatagrid As Integer = dgElencoSerialiLotti.CurrentRow.Index
        strSerialeLotto = Trim(dgElencoSerialiLotti.Item(1, intRigaDatagrid).Value)

        Dim intIDTipo As Integer = _RicavaIDTipologiart()
        Dim strDataScad As String
        ' Only lots have an expiry, so serials send Nothing as the date.
        If intIDTipo = 2 Then
            strDataScad = dgElencoSerialiLotti.Item(4, intRigaDatagrid).Value
        Else
            strDataScad = Nothing
        End If

        Dim frmDet As New FrmModifLottoSeriale
        frmDet.InizializzaForm(intIDMagazzino, intIDArticolo, strSerialeLotto, strDataScad)
        ' The editor is modal, so the reload below runs only after it closes.
        frmDet.ShowDialog()

        FiltraSerialiLottiXIDArticolo(CInt(txtIDArticolo.Text), intIDTipo)

    End Sub

    ''' <summary>
    ''' Stores a VAT-exclusive price in an existing price-list row for one article and list. The
    ''' VAT-inclusive price is split by scorporoIVA using the VAT code, then rounded to 4 decimals
    ''' through FormatNumber. For example, a net of 81.967213 is stored as 81.9672.
    ''' </summary>
    Public Sub Aggiorna_PrezziListini(intIDart As Integer, intIDListino As Integer, przListinoIvato As Single, intIDCodIva As Integer)
        Dim przListScorp As Single = FormatNumber(scorporoIVA(przListinoIvato, intIDCodIva), 4)
        Dim strWhereTabListPrz As String = "WHERE IDArticolo = '" & CStr(intIDart) & "' AND IDListino = '" & CStr(intIDListino) & "'"
        Dim intNumRecPrzArt As Integer = SQL_ContaRecord_TabListiniPrezzi(strWhereTabListPrz)
        ' Only existing rows are updated: when the count is 0 nothing is written and no row is
        ' created. The same net value is passed for both price arguments.
        If intNumRecPrzArt > 0 Then
            SQL_AggPrezzi_InTabListiniPrezzi(przListScorp, przListScorp, strWhereTabListPrz)
        End If
    End Sub

    ''' <summary>
    ''' For every component row, reads the PrezzoFornitore and Quantità cells and writes them back
    ''' as Single, so the cells hold numbers the column format can apply to. Columns are found by
    ''' name through FnumCol.
    ''' </summary>
    Public Sub FormattaDgArtComposti__()
        Dim sngPrezzo As Single
        Dim sngQta As Single
        Dim intColPrezzo As Integer = FnumCol(dgElementiArtAss, "PrezzoFornitore")
        Dim intColQta As Integer = FnumCol(dgElementiArtAss, "Quantità")
        For y = 0 To dgElementiArtAss.RowCount - 1
            sngPrezzo = CSng(dgElementiArtAss.Item(intColPrezzo, y).Value)
            dgElementiArtAss.Item(intColPrezzo, y).Value = sngPrezzo
            sngQta = CSng(dgElementiArtAss.Item(intColQta, y).Value)
            dgElementiArtAss.Item(intColQta, y).Value = sngQta
            ' The second assignment wins, so the quantity column ends up with SQL_intNumDecPrz
            ' decimals.
            dgElementiArtAss.Columns(intColQta).DefaultCellStyle.Format = "N" & Convert.ToString(2)
            dgElementiArtAss.Columns(intColQta).DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        Next
    End Sub

#Region "Elementi Artic.Assemblato"


    ''' <summary>
    ''' Having a handler at all stops the grid from showing its default error dialog when a typed
    ''' value fails to convert.
    ''' </summary>
    Private Sub dgElementiArtAss_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgElementiArtAss.DataError

    End Sub

    ''' <summary>
    ''' Tidies an edited component cell and recalculates totals. Fixed column indexes are used: 2 is
    ''' quantity, 5 is price, 6 is VAT-inclusive price, 10 is the discounted goods total and 11 is
    ''' the discount amount.
    ''' </summary>
    Private Sub dgElementiArtAss_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgElementiArtAss.CellEndEdit
        Try
            Dim curCella As DataGridViewCell = dgElementiArtAss.CurrentCell
            Dim intCellaCol As Integer = curCella.ColumnIndex
            Dim intCellaRow As Integer = curCella.RowIndex
            Dim intColTotMerciScontata As Integer = 10
            Dim intColImportoScontoPrz As Integer = 11

            Dim intColPrezzo As Integer = 5
            Dim intColQta As Integer = 2
            Dim intColImportoPrezzoIvato As Integer = 6

            If intCellaCol = intColPrezzo Then
                Dim sngPrezzo As Single
                ' An empty price or a lone separator becomes 0. Dots are changed to commas before
                ' conversion, so "12.5" is read as "12,5".
                If Len2(curCella.Value) = 0 Then
                    sngPrezzo = 0
                Else
                    curCella.Value = curCella.Value.ToString.Replace(".", ",")
                    If curCella.Value = "," Then
                        sngPrezzo = 0
                    Else
                        sngPrezzo = CSng(dgElementiArtAss.Item(intColPrezzo, intCellaRow).Value)
                    End If
                End If

                ' Quantity is read with CInt, so fractional quantities are rounded before being
                ' stored in the Single.
                Dim sngQta As Single = CInt(dgElementiArtAss.Item(intColQta, intCellaRow).Value)

                Dim sngImportoSconto As Single = CSng(dgElementiArtAss.Item(intColTotMerciScontata, intCellaRow).Value)

                ' The discount amount is the price minus the discounted total when that total is
                ' lower, and 0 otherwise or when quantity is 0. For example, price 12.50 and total
                ' 10.00 give 2.50.
                Dim sngNuovoImpSc As Single
                If sngQta <> 0 Then
                    If sngImportoSconto < sngPrezzo Then
                        sngNuovoImpSc = sngPrezzo - sngImportoSconto
                    Else
                        sngNuovoImpSc = 0
                    End If
                Else
                    sngNuovoImpSc = 0
                End If

                dgElementiArtAss.Item(intColImportoScontoPrz, intCellaRow).Value = FormatNumber(sngNuovoImpSc, 2)
                dgElementiArtAss.Item(intColPrezzo, intCellaRow).Value = FormatNumber(sngPrezzo, 2)

                ' Totals are recalculated here and again after the If, so a price edit triggers
                ' two recalculations.
                CalcolaTotaliDett()
            ElseIf intCellaCol = intColImportoPrezzoIvato Then
                Dim sngQta As Decimal
                If Len2(curCella.Value) = 0 Then
                    sngQta = 0
                Else
                    curCella.Value = curCella.Value.ToString.Replace(".", ",")
                    If curCella.Value = "," Then
                        sngQta = 0
                    Else
                        sngQta = CDec(dgElementiArtAss.Item(intColImportoPrezzoIvato, intCellaRow).Value)
                    End If
                End If
                dgElementiArtAss.Item(intColImportoPrezzoIvato, intCellaRow).Value = FormatNumber(sngQta, 3)

            End If

            ' If any conversion above throws, the Catch skips this call, so the cell keeps the raw
            ' text and totals are not refreshed.
            CalcolaTotaliDett()
        Catch ex As Exception
            MessageBoxAutoClose.Show("Valore non valido!", "Attenzione")
        End Try
    End Sub

    ''' <summary>
    ''' Entering a price cell (column 5 or 6) shows that row's VAT-inclusive value in txtValoreCella
    ''' with SQL_intNumDecPrz decimals. It also gives the two cells fixed 2- and 3-decimal formats.
    ''' </summary>
    Private Sub dgElementiArtAss_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgElementiArtAss.CellEnter
        If dgElementiArtAss.Rows.Count = 0 Then Exit Sub
        Try
            txtDgModifica.Text = Nothing
            Dim curCella As DataGridViewCell = dgElementiArtAss.CurrentCell
            Dim intIDColSel As Integer = curCella.ColumnIndex
            Dim intIDRigaSel As Integer = curCella.RowIndex

            Dim intColPrezzo As Integer = 5
            Dim intColImportoPrezzoIvato As Integer = 6
            If intIDColSel = intColPrezzo Or intIDColSel = intColImportoPrezzoIvato Then
                Dim sngPrezzo As Single = CSng(dgElementiArtAss.Item((intIDColSel), intIDRigaSel).Value)
                ' This value is overwritten straight away by the formatted column-6 value below,
                ' whichever of the two columns was entered.
                txtValoreCella.Text = sngPrezzo

                Dim sngImportoPrezzoIvato As Decimal = CDec(dgElementiArtAss.Item(intColImportoPrezzoIvato, intIDRigaSel).Value)
                txtValoreCella.Text = FormatNumber(sngImportoPrezzoIvato, SQL_intNumDecPrz)

                dgElementiArtAss.Item((intColPrezzo), intIDRigaSel).Style.Format = "N" & Convert.ToString(2)
                dgElementiArtAss.Item((intColImportoPrezzoIvato), intIDRigaSel).Style.Format = "N" & Convert.ToString(3)


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' For the two price columns only, hooks the key filter onto the cell's editing TextBox so only
    ''' numeric characters get through. CType assumes those columns edit with a TextBox.
    ''' </summary>
    Private Sub dgElementiArtAss_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgElementiArtAss.EditingControlShowing
        Dim intCella As Integer = dgElementiArtAss.CurrentCell.ColumnIndex
        Dim intColSC1 As Integer = 5
        Dim intColSC2 As Integer = 6
        If intCella = intColSC1 Or intCella = intColSC2 Then
            'Add an event handler to the control's KeyPress event.
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
            txtDgModifica.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Filters keys typed into price cells (columns 5 and 6). Any rejected key is replaced with
    ''' character 0, which swallows it. Digits 0-9 (codes 48-57), codes 8 and 24, dot and comma
    ''' pass.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Dim strTxtF As String

        Dim currentCell As DataGridViewCell = dgElementiArtAss.CurrentCell
        Dim intCella As Integer = currentCell.ColumnIndex
        Dim intRiga As Integer = currentCell.RowIndex

        Dim txt As TextBox = DirectCast(sender, TextBox)
        AddHandler txt.KeyPress, AddressOf TextBox_KeyPress

        Dim c As Short = CShort(Asc(e.KeyChar))
        Dim intCol1 As Integer = 5
        Dim intCol2 As Integer = 6
        If (intCella = intCol1 Or intCella = intCol2) Then

            ' Copies the editor's text before this key is applied into txtDgModifica, which the
            ' repeat-separator checks below search.
            strTxtF = txt.Text
            txtDgModifica.Text = strTxtF

            If (c < 48 And c <> 24 And c <> 8) And Not CStr(e.KeyChar) = "." And Not CStr(e.KeyChar) = "," Then
                c = 0
            ElseIf c > 57 Then
                c = 0
            End If

            ' Rejects a comma (44) or a dot (46) when the current text already has that separator
            ' at an index above 0.
            If c = 44 And txtDgModifica.Text.IndexOf(",") > 0 Then
                c = 0
            End If

            If c = 46 And txtDgModifica.Text.IndexOf(".") > 0 Then
                c = 0
            End If

            e.KeyChar = Chr(c)
        End If


        'Remove the handler. if you do not remove and Add next time when it is called it will add another handler and it 
        'will be called two times... and so on
        RemoveHandler txt.KeyPress, AddressOf TextBox_KeyPress
    End Sub

    ''' <summary>
    ''' Gives the price cell (column 5) of every component row a Gainsboro background.
    ''' </summary>
    Public Sub FormattaCellaPrezziEQta()
        For y = 0 To dgElementiArtAss.RowCount - 1
            'formatta cella Prezzo  <-- vale per articolo che ricava
            dgElementiArtAss.Rows(y).Cells(5).Style.BackColor = Color.Gainsboro
        Next
    End Sub

#End Region


    ''' <summary>
    ''' Highlights the search box while the mouse is over it. MouseLeave restores white.
    ''' </summary>
    Private Sub txtRicerca_MouseMove(sender As Object, e As System.EventArgs) Handles txtRicerca.MouseMove
        txtRicerca.BackColor = Color.LightYellow
    End Sub


    Private Sub txtRicerca_MouseLeave(sender As Object, e As System.EventArgs) Handles txtRicerca.MouseLeave
        WhiteColor(txtRicerca)
    End Sub


    Private Sub txtRicerca_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtRicerca.MouseClick
        ApriDLgRicerca()
    End Sub


    ''' <summary>
    ''' Every key press in the search box, and every click, tries to open the article search dialog.
    ''' The key itself is still handled by the box.
    ''' </summary>
    Private Sub txtRicerca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRicerca.KeyPress
        ApriDLgRicerca()
    End Sub

    ''' <summary>
    ''' Opens the search dialog only when no dlgArticoli is already open. The selection index
    ''' intElementoSel is reset to 0 first.
    ''' </summary>
    Public Sub ApriDLgRicerca()
        Dim strTipoRicerca As String = lblRicerca.Text
        If VerificaFormAperto("dlgArticoli") = False Then
            intElementoSel = 0
            VisualizzaFormDlg()
        End If
    End Sub


    ''' <summary>
    ''' Places a non-modal dlgArticoli directly over the search box, with the same width and a
    ''' client height of 300. It then loads it with the current search text and the mode label. The
    ''' coordinates come back as strings and are converted with CInt.
    ''' </summary>
    Public Sub VisualizzaFormDlg()
        Dim strTipoRicerca As String = Trim(lblRicerca.Text)

        Dim strXPos As String = Recuperacoordinate_Oggetto(txtRicerca, "X")
        Dim strYPos As String = Recuperacoordinate_Oggetto(txtRicerca, "Y")

        Dim intXWidth As Integer = txtRicerca.Width

        Dim frm As New dlgArticoli With {
            .Owner = Me,
            .Location = New Point(CInt(strXPos), CInt(strYPos)),
            .ClientSize = New System.Drawing.Size(intXWidth, 300)
        }

        frm.txtCercaXDescr.Text = Trim(txtRicerca.Text)
        frm.Visualizza(Me, 0, 1, Trim(txtRicerca.Text), lblRicerca.Text)
        frm.Show()

    End Sub

    ''' <summary>
    ''' Allows only digits, codes 8 and 24 and one decimal comma in the commission box. A dot is
    ''' turned into a comma. A leading comma and a comma when one already exists at an index above 0
    ''' are swallowed.
    ''' </summary>
    Private Sub txtProvvigione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtProvvigione.KeyPress
        Dim c As Short = CShort(Asc(e.KeyChar))
        If (c < 48 And c <> 24 And c <> 8) And Not CStr(e.KeyChar) = "." And Not CStr(e.KeyChar) = "," Then
            c = 0
        ElseIf c > 57 Then
            c = 0
        End If

        If CStr(e.KeyChar) = "." Then
            c = 44
        End If

        If txtProvvigione.TextLength = 0 And c = 44 Then
            c = 0
        End If

        If c = 44 And txtProvvigione.Text.IndexOf(",") > 0 Then
            c = 0
        End If

        e.KeyChar = Chr(c)
    End Sub


    Private Sub txtDataScadenza_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtDataScadenza)
    End Sub

    Private Sub txtDataScadenza_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtDataScadenza)
    End Sub

    ''' <summary>
    ''' Closes the search dialog whenever this form moves, because that dialog is placed at fixed
    ''' screen coordinates under txtRicerca.
    ''' </summary>
    Private Sub Form_Articoli_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        ChiusuraForm_PerNome("dlgArticoli")
    End Sub


    Public Sub ChiusuraForm_dlgArticoli()
        ChiusuraForm_PerNome("dlgArticoli")
    End Sub

    Private Sub txtSc1_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtSc1)
    End Sub

    Private Sub txtSc1_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtSc1)
    End Sub

    Private Sub txtSc2_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtSc2)
    End Sub

    Private Sub txtSc2_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtSc2)
    End Sub

    Private Sub txtSc3_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtSc3)
    End Sub

    Private Sub txtSc3_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtSc3)
    End Sub

#Region "Servizi"

    ''' <summary>
    ''' Opens the services list with today's date from dteDataOdierna, using Me.Name and "Ricavo".
    ''' It then enables the cost update button only if the component grid has rows.
    ''' </summary>
    Private Sub btnInsServizi_Click(sender As System.Object, e As System.EventArgs) Handles btnInsServizi.Click
        'VISUALIZZA ELENCO SERVIZI
        Dim DataConsCliente As Date = dteDataOdierna.Text
        visElencoServizi(Me, 0, 0, "Ricavo", Me.Name, DataConsCliente, "")

        If dgElementiArtAss.RowCount > 0 Then
            btnAggCostoProdFinale.Enabled = True
        Else
            btnAggCostoProdFinale.Enabled = False
        End If
    End Sub

#End Region

    Private Sub btnAggCostoProdFinale_Click(sender As System.Object, e As System.EventArgs) Handles btnAggCostoProdFinale.Click
        'AGGIORNA ARTICOLO CON IL NUOVO COSTO (x effetto di inserim./modifica/eliminaz.componente) avvenute sulla produz.

        If dgElementiArtAss.RowCount = 0 Then Exit Sub
        ' The dialog result is stored as a String and compared with vbYes and vbNo. Only Yes goes
        ' on.
        Dim strValModif As String = MessageBox.Show("Hai scelto di aggiornare il costo del prodotto finale. " & vbNewLine & "Confermi l'operazione?", "Messaggio di conferma", MessageBoxButtons.YesNo)
        If strValModif = vbYes Then
            Dim decTotImportoNC As Decimal
            ' An empty total counts as 0, so confirming with no total sets all prices to zero.
            If Len2(txtTotImportoNC.Text) = 0 Then
                decTotImportoNC = 0
            Else
                decTotImportoNC = CDec(txtTotImportoNC.Text)
            End If

            Dim codIva As Integer = CInt(cmbCodiceIVA.SelectedValue)

            ' The total is written first at 4 decimals, and the list price uses SQL_intNumDecPrz
            ' decimals. The VAT-inclusive price is computed from the 4-decimal text with the
            ' selected VAT code, so that line must run after this one.
            txtPrzAcq4Dec.Text = FormatNumber(decTotImportoNC, 4)
            txtPrzListinoCostr.Text = FormatNumber(decTotImportoNC, SQL_intNumDecPrz)

            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrzAcq4Dec.Text), codIva), SQL_intNumDecPrz)
            ' Passes the new base price on to the price lists shown in the grid.
            AggiornaListiniDaModificaPrzBaseInDatagrid()
            MessageBoxAutoClose.Show("Prezzo aggiornato!", "attenzione")

        ElseIf strValModif = vbNo Then
            Exit Sub
        End If
    End Sub

#Region "Distinta Produzione"

    ''' <summary>
    ''' Prints the production bill of materials. It needs at least one component and a saved
    ''' article. With an empty quantity to produce it does nothing and shows no message.
    ''' </summary>
    Private Sub btnStampaDistinta_Click(sender As System.Object, e As System.EventArgs) Handles btnStampaDistinta.Click
        'Inserisce l'articolo in tabella ARTICOLI_PROD, poi apre tabella temporanea, a cui passo le info dell'ARTICOLO e della lavorazione,
        'e visualizzo la distinta di produzione

        'intIDArticolo = se hai selezionato un articolo
        'txtQtaDaProdurre.Text = qta di articoli da produrre

        If dgElementiArtAss.RowCount = 0 Then
            MessageBoxAutoClose.Show("Nessun elemento inserito!", "attenzione")
            Exit Sub
        Else
            If Len2(txtIDArticolo.Text) = 0 Then
                MessageBoxAutoClose.Show("Registrare prima l'Articolo!", "attenzione")
                Exit Sub
            Else
                ' Assigns the form-level intIDArticolo, not a local variable.
                intIDArticolo = CInt(txtIDArticolo.Text)

                If Len2(txtQtaDaProdurre.Text) = 0 Then

                Else
                    ' The quantity text is converted to Integer implicitly, so a fractional or
                    ' non-numeric entry is rounded or throws.
                    Dim intQtaProdot As Integer = txtQtaDaProdurre.Text

                    'verifica esit IDArticolo in ARTICOLI_PROD
                    Dim booEsistArt As Boolean = SQL_VerifEsistIDArtInARTICOLI_PROD(CStr(intIDArticolo))
                    ' Both branches leave ARTICOLI_PROD holding exactly the grid's current
                    ' components: a new article is registered, an existing one is deleted and then
                    ' registered again. The grid is then cleared and reloaded from the table.
                    If booEsistArt = False Then
                        'se non esiste, esegui la registrazione, prima, per poter successivamente fare l'Update
                        RegistraElementiProdAssemblato(intIDArticolo)
                        dgElementiArtAss.Rows.Clear()
                        FiltraArtAssemblXIDArticolo(intIDArticolo)
                    Else
                        '1) Pulisci la tabella ARTICOLI_PROD, prima di RICARICARE gli elementi
                        SQL_EliminaInArticolo_Prod(intIDArticolo)
                        'registra tutto
                        RegistraElementiProdAssemblato(intIDArticolo)
                        'pulisci datagrid componenti
                        dgElementiArtAss.Rows.Clear()
                        'ricarica
                        FiltraArtAssemblXIDArticolo(intIDArticolo)
                    End If

                    'creazione del dataset (per la direct con Sql Server)
                    Dim DS100 As New DataSet
                    Dim strWhereTabArtProd = "WHERE ARTICOLI_PROD.IDArticolo = '" & intIDArticolo & "'"
                    ' The query filters ARTICOLI_PROD by this article and passes the quantity to
                    ' produce, so the dataset is built for that production run.
                    DS100 = SQL_DistintaProduzione(strWhereTabArtProd, Nothing, intQtaProdot)

                    'INIZIALIZZA FORM e PASSA IL DATASET PER VISUALIZZATORE REPORT
                    'importi complessivi:
                    Dim decTotCostiArticProduz As Decimal
                    Dim decTotCostiAggProduz As Decimal
                    Dim decTotImportoNC As Decimal
                    ' Each total is read from its text box, with an empty box counting as 0. They
                    ' go to the print form with the quantity to order worked out by
                    ' Calc_ValTotQtaDaOrdinare.
                    If Len2(txtTotCostiArticoliProduzione.Text) = 0 Then
                        decTotCostiArticProduz = 0
                    Else
                        decTotCostiArticProduz = CDec(txtTotCostiArticoliProduzione.Text)
                    End If

                    If Len2(txtTotCostiAggiuntiviProduzione.Text) = 0 Then
                        decTotCostiAggProduz = 0
                    Else
                        decTotCostiAggProduz = CDec(txtTotCostiAggiuntiviProduzione.Text)
                    End If

                    If Len2(txtTotImportoNC.Text) = 0 Then
                        decTotImportoNC = 0
                    Else
                        decTotImportoNC = CDec(txtTotImportoNC.Text)
                    End If


                    Dim sngValProdDaOrdinare As Single
                    Dim sngTotQtaRichiesta As Single
                    Dim sngTotQtaDisp As Single

                    If Len2(txtTotQtaRichiesta.Text) = 0 Then
                        sngTotQtaRichiesta = 0
                    Else
                        sngTotQtaRichiesta = CSng(txtTotQtaRichiesta.Text)
                    End If

                    If Len2(txtTotQtaDisp.Text) = 0 Then
                        sngTotQtaDisp = 0
                    Else
                        sngTotQtaDisp = CSng(txtTotQtaDisp.Text)
                    End If

                    sngValProdDaOrdinare = Calc_ValTotQtaDaOrdinare()

                    Dim frm As New Form_StampaDistinta

                    frm.StampaDistintaProduzione(DS100, intIDArticolo, Trim(txtDescrizione.Text), intQtaProdot, decTotCostiAggProduz, decTotCostiArticProduz, decTotImportoNC, sngValProdDaOrdinare, sngTotQtaDisp, sngTotQtaRichiesta)
                    ' The print form is shown modally, so this handler returns only after it
                    ' closes.
                    frm.ShowDialog()
                End If

            End If
        End If

    End Sub

#End Region
End Class
