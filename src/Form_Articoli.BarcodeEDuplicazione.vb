' Handles the article form's barcodes, the field reset used when duplicating an article, colour
' and size variants, live duplicate checks on codes, and keystroke filters for barcode and price
' fields. Generating a barcode reads LastCountBarcode from TAB_PARAMETRI, adds one and holds the
' result in a form field until the barcode is saved. btnAggiungiBarcode_Click then writes that
' counter back and resets it, so the next generation reads the stored value again. The code and
' barcode TextChanged handlers run their ARTICOLI checks only while AttivaFiltroInCmb is non-zero,
' and each check only shows or hides an error label.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security
Imports System.Text

Partial Public Class Form_Articoli
    Inherits Form


    ''' <summary>
    ''' Clears quantities, totals, grids, IDs, codes and stock history so the record can be saved
    ''' again as a new article. Fields this method does not touch, such as the description and the
    ''' VAT rate, keep their values and carry over into the copy.
    ''' </summary>
    Sub PulisciCampiPerDuplicazione() 'pulisce tutti i text solo nella tabPage articoli
        txtPosRec.Clear()
        txtQtàOrdinata.Clear()
        txtQtàImpegnata.Clear()
        ' Integer zeros become the text "0" through VB's implicit conversion.
        txtTotQtaRichiesta.Text = 0
        txtTotQtaDisp.Text = 0
        txtTotQtaMancante.Text = 0
        txtTotCostiArticoliProduzione.Text = 0
        txtTotCostiAggiuntiviProduzione.Text = 0
        txtTotImportoNC.Text = 0

        txtPeso.Text = Nothing
        txtQtaCaricoIniziale.Text = Nothing
        cmbFornitoreXPrimoCarico.Text = Nothing
        dgElementiArtAss.Rows.Clear() 'sostituisce articoli
        ' The DataSource is set to Nothing before Rows.Clear because a DataGridView refuses to
        ' clear rows programmatically while it is data-bound.
        dgListiniPrezzi.DataSource = Nothing
        dgListiniPrezzi.Rows.Clear()
        dgElencoSconti.DataSource = Nothing

        dgCostiFornitori.DataSource = Nothing

        dgElencoSerialiLotti.DataSource = Nothing

        ' Columns are cleared before unbinding, so columns built for the previous article's size
        ' and colour layout do not survive into the next binding.
        dgTaglieEColori.Columns.Clear()
        dgTaglieEColori.DataSource = Nothing
        txtIDFornitore.Text = Nothing
        txtIDTaglia.Text = Nothing

        lblArticolo.Text = Nothing
        ' An empty ID marks the form as holding an unsaved article. The barcode, stock barcode and
        ' code-check methods below test this box before they act.
        txtIDArticolo.Text = Nothing
        opzProdottoSfuso.Checked = False
        txtCodArticolo.Clear()
        txtCodArtSostituito.Clear()
        txtCodFornitore.Clear()
        txtCodMultiplo.Clear()
        txtCodArtSostituito.BackColor = Color.White


        ' With the GeneraBarcode parameter at 0 the barcode is blanked. Otherwise a fresh one
        ' comes from AutoGeneraBarcode(0), which is passed 0 rather than the counter the link
        ' handlers use.
        If SQL_ValoreIntabParametri("GeneraBarcode") = 0 Then
            txtBarcode.Text = Nothing
        Else
            txtBarcode.Text = AutoGeneraBarcode(0)
        End If
        txtNoteArticolo.Clear()

        cmbFornitore.SelectedValue = 0
        cl.sqlScalar_bit("SELECT EcoContributo FROM TAB_PARAMETRI")
        ' The default warehouse is applied only when the parameter is non-zero; otherwise the box
        ' keeps its current selection.
        If SQL_ValoreIntabParametri("IDMagazzinoPredef") <> 0 Then
            cmbMagazzino.SelectedValue = SQL_ValoreIntabParametri("IDMagazzinoPredef")
        End If

        txtNoteArticolo.Clear()
        lblDataPrimoCarico.Clear()
        lblDataUltimoCarico.Clear()
        lblDataUltimoScarico.Clear()
        lblCostoMedio.Clear()
        lblCostoUltimo.Clear()
        txtQtàDisponibile.Clear()
        lblQtaCaricataAcquistata_Art.Clear()
        lblQtaScaricataVenduta_Art.Clear()

        lblInfoUPrezzo.Text = Nothing
        lblInfoPrezzoPiùAlto.Text = Nothing
        lblInfoPrezzoPiùBasso.Text = Nothing
        ' The labels ending in F show "---" as a placeholder, while their companions are left
        ' empty.
        lblInfoUPrezzoF.Text = "---"
        lblInfoPrezzoPiùAltoF.Text = "---"
        lblInfoPrezzoPiùBassoF.Text = "---"

        pbFotoArt.Image = Nothing
        txtTotIVANC.Text = FormatNumber(0, SQL_intNumDecPrz())
        ' This overwrites the plain 0 set above with a zero formatted to the price decimal count,
        ' for example two decimal places when SQL_intNumDecPrz returns 2.
        txtTotImportoNC.Text = FormatNumber(0, SQL_intNumDecPrz())
        txtTotIvatoNC.Text = FormatNumber(0, SQL_intNumDecPrz())
        cmbFornitore.Text = Nothing
        txtProvvigione.Text = FormatNumber(0, 2)
        panAcquistato.BackColor = Color.Transparent
        panVenduto.BackColor = Color.Transparent

        txtUbicazione.Text = Nothing
        txtLottoSeriale.Text = Nothing
        ' Lot, serial and date inputs start disabled, and the date boxes return to the bare "  /
        ' /" mask.
        txtLottoSeriale.Enabled = False
        btnApriElencoSerialiLotti.Enabled = False


        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataScadenza.Text = "  /  /"

        txtDataProdLotto.Enabled = False
        dteDataProd.Enabled = False
        txtDataProdLotto.Text = "  /  /"
    End Sub


    ''' <summary>
    ''' Creates one variant row per non-empty size value for the given colour and size row. Columns
    ''' at ordinals 0 and 1 of the TabTaglie row are skipped, and each later column with text is
    ''' passed to insInARTICOLI_VARIANTI with the colour description and intIDArticolo. For example,
    ''' later columns holding "S", "M" and "" give two inserts, for "S" and for "M".
    ''' </summary>
    Sub InserisciVarianteColore(ByVal intIDColore As Integer, ByVal intIDtaglia As Integer)


        Dim strCodiceColore As String = cl.sqlScalar_str("SELECT DescrizioneColore FROM TabColori WHERE IDColore ='" & intIDColore & "'")

        Dim strDescrTaglia As String
        Dim DS_tagliaStagione As DataSet = SQL_DSTabTaglie("WHERE IDTaglia ='" & intIDtaglia & "'", Nothing)
        ' When no size row matches, nothing is inserted and no message appears.
        If DS_tagliaStagione.Tables("TabTaglie").Rows.Count <> 0 Then
            For Each dc As DataColumn In DS_tagliaStagione.Tables("TabTaglie").Columns
                If dc.Ordinal > 1 _
                AndAlso DS_tagliaStagione.Tables(0).Rows(0)(dc.ColumnName).ToString IsNot DBNull.Value Then
                    If Len2(DS_tagliaStagione.Tables(0).Rows(0)(dc.ColumnName).ToString) <> Nothing Then
                        strDescrTaglia = DS_tagliaStagione.Tables(0).Rows(0)(dc.ColumnName).ToString
                        insInARTICOLI_VARIANTI(intIDColore, intIDtaglia, strCodiceColore, strDescrTaglia, intIDArticolo)
                    End If
                End If
            Next
            ' strDescrTaglia holds the last inserted size value, so it is still Nothing only when
            ' no column produced an insert, and only then is the warning shown.
            If strDescrTaglia = Nothing Then
                MessageBoxAutoClose.Show("Non sono state inserite Taglie", "Attenzione")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Generates a barcode only when the barcode box is empty and intLastCountBarcode is still
    ''' zero, so further clicks before saving do not advance the counter. If the stored
    ''' LastCountBarcode is 41, AutoGeneraBarcode receives 42.
    ''' </summary>
    Private Sub lnkGeneraBarcode_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGeneraBarcode.LinkClicked
        Dim _IDArticolo As Integer
        If Len2(txtIDArticolo.Text) <> Nothing Then _IDArticolo = CInt(txtIDArticolo.Text)
        If Len2(txtBarcode.Text) = Nothing Then
            If intLastCountBarcode = Nothing Then
                Dim strSQL As String = "SELECT LastCountBarcode FROM TAB_PARAMETRI"
                intLastCountBarcode = cl._sqlScalar_intAllDB(strSQL) + 1

                txtBarcode.Text = AutoGeneraBarcode(intLastCountBarcode)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The filter depends on the default barcode type, which is read from TabTipiBarcode on every
    ''' keystroke. For "EAN 13", digits pass, and so do codes 3, 8, 22 and 24 (Ctrl+C, backspace,
    ''' Ctrl+V and Ctrl+X). Any other key becomes Chr(0) and is dropped. For "CODE128 B", and for
    ''' any other type, keys pass unchanged.
    ''' </summary>
    Private Sub txtBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBarcode.KeyPress
        Dim strTipo As String
        strTipo = cl.sqlScalar_str("SELECT Tipo FROM TabTipiBarcode WHERE predefinito = 'True' ")

        If strTipo = "EAN 13" Then
            Dim CodAsc As Short
            CodAsc = Asc(e.KeyChar)
            If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And CodAsc <> 3 And CodAsc <> 22 Then
                CodAsc = 0
            ElseIf CodAsc > 57 Then
                CodAsc = 0
            End If
            If e.KeyChar = "." Then CodAsc = 0
            If CodAsc = 22 Then  'incolla '
                ' A Ctrl+V paste is kept only when the clipboard text is numeric. Otherwise CodAsc
                ' becomes 0 and the keystroke is dropped.
                If IsNumeric(My.Computer.Clipboard.GetText()) = False Then
                    CodAsc = Nothing
                End If
            End If
            e.KeyChar = Chr(CodAsc)
        ElseIf strTipo = "CODE128 B" Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Like every input here, the box turns yellow while focused and white when focus leaves.
    ''' </summary>
    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    Private Sub txtBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
    End Sub

    Private Sub txtInsBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtInsBarcode.GotFocus
        YellowColor(txtInsBarcode)
    End Sub

    Private Sub txtInsBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtInsBarcode.LostFocus
        WhiteColor(txtInsBarcode)
    End Sub

    Private Sub txtInsBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtInsBarcode.TextChanged

    End Sub

    Private Sub txtInsNumPezziBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtInsNumPezziBarcode.GotFocus
        YellowColor(txtInsNumPezziBarcode)
    End Sub

    Private Sub txtInsNumPezziBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtInsNumPezziBarcode.LostFocus
        WhiteColor(txtInsNumPezziBarcode)
    End Sub

    ''' <summary>
    ''' Only digits and backspace reach the piece count. The '7' key passes, while 'a' is marked as
    ''' handled and dropped.
    ''' </summary>
    Private Sub txtInsNumPezziBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsNumPezziBarcode.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then ' ammetto solo cifre (numeri) e tasto backspace.
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' For "EAN 13" only digits and backspace pass, with no allowance for control codes as in
    ''' txtBarcode_KeyPress. For "CODE128 B", and for any other type, nothing is filtered.
    ''' </summary>
    Private Sub txtInsBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsBarcode.KeyPress
        Dim strTipo As String
        strTipo = cl.sqlScalar_str("SELECT Tipo FROM TabTipiBarcode WHERE predefinito = 'True' ")

        If strTipo = "EAN 13" Then
            If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then ' ammetto solo cifre (numeri) e tasto backspace.
                e.Handled = True
            End If
        ElseIf strTipo = "CODE128 B" Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds an extra barcode to a saved article. The steps are: require an article ID, require a
    ''' barcode, reject an existing one, read the piece count, insert, write the counter back, reset
    ''' it and refresh the grid.
    ''' </summary>
    Private Sub btnAggiungiBarcode_Click(sender As Object, e As EventArgs) Handles btnAggiungiBarcode.Click
        Dim dblNumeroPezzi As Single
        If Len2(txtIDArticolo.Text) = Nothing Then
            MessageBoxAutoClose.Show("Registrare prima l'Articolo!", "attenzione")
            Exit Sub
        End If
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        If Len2(txtInsBarcode.Text) = Nothing Then
            MessageBoxAutoClose.Show("Inserire il codice a barre!", "attenzione")
            txtInsBarcode.Focus()
            Exit Sub
        End If
        ' A True result is handled as a duplicate: the message reports an existing barcode and
        ' nothing is inserted. When GeneraBarcode is set, the box is refilled first from the same
        ' held counter value.
        If SQL_verEsistenzaBarcode(txtInsBarcode.Text, Nothing) = True Then 'nuovo codice a barre
            If SQL_ValoreIntabParametri("GeneraBarcode") = True Then
                If Len2(txtInsBarcode.Text) <> Nothing Then
                    txtInsBarcode.Text = AutoGeneraBarcode(intLastCountBarcodeStockArticoli)
                End If
            End If
            MessageBoxAutoClose.Show("Codice a Barre esistente!", "attenzione")
            txtInsBarcode.Focus()
            Exit Sub
        End If
        ' An empty piece count is stored as 0. Otherwise the text, which the KeyPress filter keeps
        ' to digits, is converted to Single, so "12" gives 12.
        If Len2(txtInsNumPezziBarcode.Text) = Nothing Then
            dblNumeroPezzi = 0.0
        Else
            dblNumeroPezzi = txtInsNumPezziBarcode.Text
        End If
        Sql_InserisciInTabBARCODE_VARIANTI_StockArticoli(intIDArticolo, txtInsBarcode.Text, dblNumeroPezzi)
        ' The counter is written back only when a generated barcode was used; a barcode typed by
        ' hand leaves LastCountBarcode unchanged. After saving generated barcode 42, the stored
        ' value is 42 and the next generation starts from 43.
        If intLastCountBarcodeStockArticoli <> Nothing Then
            cl._sql_comando_BelbeRel("UPDATE TAB_PARAMETRI SET LastCountBarcode = '" & intLastCountBarcodeStockArticoli & "'")
        End If
        intLastCountBarcodeStockArticoli = Nothing
        txtInsBarcode.Clear()
        txtInsNumPezziBarcode.Clear()
        FiltraBarcodeAssociatiPerArticolo(intIDArticolo)

    End Sub

    ''' <summary>
    ''' Works like lnkGeneraBarcode_LinkClicked but fills the stock barcode box and uses
    ''' intLastCountBarcodeStockArticoli. It requires a saved article and does nothing while a
    ''' barcode is typed or a counter is already held.
    ''' </summary>
    Private Sub lnkGeneraBarcode2_Click(sender As Object, e As EventArgs) Handles lnkGeneraBarcode2.Click
        If Len2(txtIDArticolo.Text) = Nothing Then
            MessageBoxAutoClose.Show("Registrare prima l'Articolo!", "attenzione")
            Exit Sub
        End If
        Dim _IDArticolo As Integer
        If Len2(txtIDArticolo.Text) <> Nothing Then _IDArticolo = CInt(txtIDArticolo.Text)
        If Len2(txtInsBarcode.Text) = Nothing Then
            If intLastCountBarcodeStockArticoli = Nothing Then
                Dim strSQL As String = "SELECT LastCountBarcode FROM TAB_PARAMETRI"
                intLastCountBarcodeStockArticoli = cl._sqlScalar_intAllDB(strSQL) + 1
                txtInsBarcode.Text = AutoGeneraBarcode(intLastCountBarcodeStockArticoli)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes a linked barcode when the click lands in column 4. The IDBarcode value of the
    ''' clicked row is the key removed from BARCODE_VARIANTI, after confirmation and only when the
    ''' btnEliminaBarcode cell is selected, and the grid is then reloaded. Any exception, such as
    ''' from converting an empty article ID, ends the handler without a message.
    ''' </summary>
    Private Sub dgBarcodeAssociati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBarcodeAssociati.CellClick
        Dim intColumnIndex As Integer
        Dim intRow As Integer
        Dim _IDArticoloCollegato As Integer
        Dim idSerie As Integer
        Dim intIDBarcodeFlaggato As Integer

        Try
            ' Comparing with Nothing checks for zero rows.
            If dgBarcodeAssociati.Rows.Count = Nothing Then Exit Sub
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

            Dim Corrente As DataGridViewCell
            Corrente = dgBarcodeAssociati.CurrentCell
            intColumnIndex = Corrente.ColumnIndex
            intRow = Corrente.RowIndex


            idSerie = CInt(dgBarcodeAssociati.Item("IDBarcode", intRow).Value)
            If intColumnIndex = 4 Then   'elimina il BarcodeAssociato selezionato

                If MessageBox.Show("Eliminare il codice a barre selezionato?",
                                           "Conferma eliminazione",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    If dgBarcodeAssociati.Rows(intRow).Cells("btnEliminaBarcode").Selected = True Then

                        cl._sql_comando("DELETE FROM BARCODE_VARIANTI WHERE ID = '" & idSerie & "'")
                    End If
                    FiltraBarcodeAssociatiPerArticolo(intIDArticolo)

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Code checks run only while AttivaFiltroInCmb is non-zero, so code that fills the box while
    ''' that flag is 0 does not trigger queries.
    ''' </summary>
    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged
        If AttivaFiltroInCmb <> 0 Then
            gestioneLabelCodArt()
        End If

    End Sub

    Private Sub txtCodArtSostituito_TextChanged(sender As Object, e As EventArgs) Handles txtCodArtSostituito.TextChanged
        If AttivaFiltroInCmb <> 0 Then
            gestioneLabelCodArtSostituito()
        End If
    End Sub


    ''' <summary>
    ''' Checks the typed article code against other articles, excluding intIDArticolo when an ID is
    ''' shown and, outside web mode, limiting the check to the chosen brand. A match on
    ''' CodiceArticolo gives "già associato". Otherwise a match on CodiceArtSostituito gives
    ''' "sostituito già associato". With neither match the label is hidden. For example, if another
    ''' article of the same brand has CodiceArtSostituito "A100", typing "A100" finds 0 then 1 and
    ''' shows the brand-specific replacement message.
    ''' </summary>
    Sub gestioneLabelCodArt()
        Dim _sqlWhere As New StringBuilder()
        If Len2(txtIDArticolo.Text) <> Nothing Then _sqlWhere.Append(" AND IDArticolo <> '" & intIDArticolo & "'")
        If bitModalitàWeb = False Then
            If Len2(cmbMarcaArticolo.Text) <> Nothing Or cmbMarcaArticolo.Text <> Nothing Then _sqlWhere.Append(" AND MarcaArticolo = '" & Apici(cmbMarcaArticolo.Text) & "'")

        End If
        If Len2(Trim(txtCodArticolo.Text)) <> Nothing Or txtCodArticolo.Text <> Nothing Then
            ' A count equal to Nothing means no other article already uses this code as its main
            ' code.
            If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Trim(Apici(txtCodArticolo.Text)) & "'" & _sqlWhere.ToString.Substring(0), Nothing) = Nothing Then
                If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArtSostituito = '" & Trim(Apici(txtCodArticolo.Text)) & "'" & _sqlWhere.ToString.Substring(0), Nothing) > Nothing Then
                    If bitModalitàWeb = False Then
                        If Len2(cmbMarcaArticolo.Text) <> Nothing Or cmbMarcaArticolo.Text <> Nothing Then
                            lblErrCodArt.Text = "Cod. articolo sostituito già associato per questa marca!"
                        Else
                            lblErrCodArt.Text = "Cod. articolo sostituito già associato!"
                        End If
                    Else
                        lblErrCodArt.Text = "Cod. articolo sostituito già associato!"
                    End If


                    lblErrCodArt.Visible = True
                    Exit Sub
                End If

                lblErrCodArt.Visible = False
            Else
                If bitModalitàWeb = False Then
                    If Len2(cmbMarcaArticolo.Text) <> Nothing Or cmbMarcaArticolo.Text <> Nothing Then
                        lblErrCodArt.Text = "Cod. articolo già associato per questa marca!"
                    Else
                        lblErrCodArt.Text = "Cod. articolo già associato!"
                    End If
                Else
                    lblErrCodArt.Text = "Cod. articolo già associato!"
                End If

                lblErrCodArt.Visible = True
            End If
        Else
            If Len2(txtCodArticolo.Text) = Nothing Then
                lblErrCodArt.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the same two checks for the replacement code, excluding the ID in the text box, with no
    ''' brand filter. It writes to lblErrCodArt, the same label as gestioneLabelCodArt, so whichever
    ''' check ran last decides what the label shows.
    ''' </summary>
    Sub gestioneLabelCodArtSostituito()
        Dim strWhereIDArticolo As String
        If Len2(txtIDArticolo.Text) <> Nothing Then
            strWhereIDArticolo = " AND IDArticolo <> '" & Apici(txtIDArticolo.Text) & "'"
        Else
            strWhereIDArticolo = Nothing
        End If
        If Len2(Trim(txtCodArtSostituito.Text)) <> Nothing Or txtCodArtSostituito.Text <> Nothing Then
            If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Trim(Apici(txtCodArtSostituito.Text)) & "'" & strWhereIDArticolo, Nothing) = Nothing Then

                If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArtSostituito = '" & Trim(Apici(txtCodArtSostituito.Text)) & "'" & strWhereIDArticolo, Nothing) > Nothing Then

                    lblErrCodArt.Text = "Cod. sostitutivo già presente!"
                    lblErrCodArt.Visible = True
                    Exit Sub
                End If
                lblErrCodArt.Visible = False
            Else
                lblErrCodArt.Text = "Cod. sostitutivo già associato a un codice articolo!"
                lblErrCodArt.Visible = True
            End If
        ElseIf Len2(txtCodArtSostituito.Text) = Nothing Then
            lblErrCodArt.Visible = False
        End If
    End Sub

    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged
        If AttivaFiltroInCmb <> 0 Then
            gestioneLabelBarcode()
        End If
    End Sub


    ''' <summary>
    ''' lblErrBarcode is shown when SQL_verEsistenzaBarcode returns True. The call passes Nothing
    ''' for an unsaved article and intIDArticolo once one is loaded.
    ''' </summary>
    Sub gestioneLabelBarcode()
        If Len2(Trim(txtBarcode.Text)) <> Nothing Or txtBarcode.Text <> Nothing Then
            If intIDArticolo = Nothing Then
                If SQL_verEsistenzaBarcode(txtBarcode.Text, Nothing) = True Then

                    lblErrBarcode.Visible = True
                Else
                    lblErrBarcode.Visible = False
                End If
            Else
                If SQL_verEsistenzaBarcode(txtBarcode.Text, intIDArticolo) = True Then

                    lblErrBarcode.Visible = True
                Else
                    lblErrBarcode.Visible = False
                End If
            End If
        ElseIf Len2(txtBarcode.Text) = Nothing Then
            lblErrBarcode.Visible = False
        End If

    End Sub


    Private Sub txtScForn1_GotFocus(sender As Object, e As EventArgs) Handles txtScForn1.GotFocus
        YellowColor(txtScForn1)
    End Sub

    Private Sub txtScForn1_LostFocus(sender As Object, e As EventArgs) Handles txtScForn1.LostFocus
        WhiteColor(txtScForn1)
    End Sub

    Private Sub txtScForn2_GotFocus(sender As Object, e As EventArgs) Handles txtScForn2.GotFocus
        YellowColor(txtScForn2)
    End Sub

    Private Sub txtScForn2_LostFocus(sender As Object, e As EventArgs) Handles txtScForn2.LostFocus
        WhiteColor(txtScForn2)
    End Sub

    Private Sub txtScForn3_GotFocus(sender As Object, e As EventArgs) Handles txtScForn3.GotFocus
        YellowColor(txtScForn3)
    End Sub

    Private Sub txtScForn3_LostFocus(sender As Object, e As EventArgs) Handles txtScForn3.LostFocus
        WhiteColor(txtScForn3)
    End Sub

    Private Sub txtPrzAcqSc_GotFocus(sender As Object, e As EventArgs) Handles txtPrzAcqSc.GotFocus
        YellowColor(txtPrzAcqSc)
    End Sub

    Private Sub txtPrzAcqSc_LostFocus(sender As Object, e As EventArgs) Handles txtPrzAcqSc.LostFocus
        WhiteColor(txtPrzAcqSc)
    End Sub

    Private Sub txtPrzAcqScIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrzAcqScIvato.GotFocus
        YellowColor(txtPrzAcqScIvato)
    End Sub

    Private Sub txtPrzAcqScIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrzAcqScIvato.LostFocus
        WhiteColor(txtPrzAcqScIvato)
    End Sub


    ''' <summary>
    ''' Accepts digits, backspace, code 24, '.' and ',', and turns '.' into ',' (44), so the
    ''' separator is always a comma. A comma is dropped as the first character and when one is
    ''' already present. For example, typing 1, 2, '.', then ',' gives "12,", and the second comma
    ''' is dropped. Each keystroke also clears txtPrzSc4Dec.
    ''' </summary>
    Private Sub txtPrzAcqSc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrzAcqSc.KeyPress
        Dim CodAsc As Short
        CodAsc = Asc(e.KeyChar)
        If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            CodAsc = 0
        ElseIf CodAsc > 57 Then
            CodAsc = 0
        End If
        If e.KeyChar = "." Then CodAsc = 44
        If txtPrzAcqSc.TextLength = Nothing And CodAsc = 44 Then CodAsc = 0
        If CodAsc = 44 And txtPrzAcqSc.Text.IndexOf(",") > Nothing Then CodAsc = 0
        e.KeyChar = Chr(CodAsc)
        txtPrzSc4Dec.Text = Nothing
    End Sub
    ''' <summary>
    ''' Same decimal rules as txtPrzAcqSc_KeyPress, without clearing txtPrzSc4Dec.
    ''' </summary>
    Private Sub txtPrzAcqScIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrzAcqScIvato.KeyPress
        Dim CodAsc As Short
        CodAsc = Asc(e.KeyChar)
        If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            CodAsc = 0
        ElseIf CodAsc > 57 Then
            CodAsc = 0
        End If
        If e.KeyChar = "." Then CodAsc = 44
        If txtPrzAcqScIvato.TextLength = Nothing And CodAsc = 44 Then CodAsc = 0
        If CodAsc = 44 And txtPrzAcqScIvato.Text.IndexOf(",") > Nothing Then CodAsc = 0
        e.KeyChar = Chr(CodAsc)
    End Sub
    ''' <summary>
    ''' The three supplier discount boxes share these decimal rules, so "10.5" is typed as "10,5".
    ''' </summary>
    Private Sub txtScForn1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScForn1.KeyPress
        Dim CodAsc As Short
        CodAsc = Asc(e.KeyChar)
        If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            CodAsc = 0
        ElseIf CodAsc > 57 Then
            CodAsc = 0
        End If
        If e.KeyChar = "." Then CodAsc = 44
        If txtScForn1.TextLength = Nothing And CodAsc = 44 Then CodAsc = 0
        If CodAsc = 44 And txtScForn1.Text.IndexOf(",") > Nothing Then CodAsc = 0
        e.KeyChar = Chr(CodAsc)
    End Sub
    Private Sub txtScForn2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScForn2.KeyPress
        Dim CodAsc As Short
        CodAsc = Asc(e.KeyChar)
        If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            CodAsc = 0
        ElseIf CodAsc > 57 Then
            CodAsc = 0
        End If
        If e.KeyChar = "." Then CodAsc = 44
        If txtScForn2.TextLength = Nothing And CodAsc = 44 Then CodAsc = 0
        If CodAsc = 44 And txtScForn2.Text.IndexOf(",") > Nothing Then CodAsc = 0
        e.KeyChar = Chr(CodAsc)
    End Sub
    Private Sub txtScForn3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScForn3.KeyPress
        Dim CodAsc As Short
        CodAsc = Asc(e.KeyChar)
        If CodAsc < 48 And CodAsc <> 24 And CodAsc <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            CodAsc = 0
        ElseIf CodAsc > 57 Then
            CodAsc = 0
        End If
        If e.KeyChar = "." Then CodAsc = 44
        If txtScForn3.TextLength = Nothing And CodAsc = 44 Then CodAsc = 0
        If CodAsc = 44 And txtScForn3.Text.IndexOf(",") > Nothing Then CodAsc = 0
        e.KeyChar = Chr(CodAsc)
    End Sub

    ''' <summary>
    ''' The discounted purchase price is calculated first, and
    ''' VerificaAggtxtPrzUnitScontatoAggiornato runs after it.
    ''' </summary>
    Private Sub lnkCalcolPrzScontato_Click(sender As Object, e As EventArgs) Handles lnkCalcolPrzScontato.Click
        PrezzoAcquistoScontato()
        VerificaAggtxtPrzUnitScontatoAggiornato()
    End Sub


End Class
