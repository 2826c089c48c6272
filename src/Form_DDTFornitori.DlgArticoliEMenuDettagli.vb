Imports ClosedXML.Excel
Imports System.Security.Cryptography.Pkcs
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports Microsoft.Reporting.WinForms
Imports Zen.Barcode
Imports System.Configuration.ConfigurationManager
Imports System.Web.Services.Protocols


Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    ' ----------------------------------------------
    '' PARTE PER INSERIMENTO/MODIFICA DATI DITTA
    ' ----------------------------------------------

    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)

        ' Opens the company search dialog without blocking, pre-filled with the typed character
        ' and with the caret after it. The dialog sits at the position computed for
        ' txtNomInModifica, is as wide as that box and is 300 pixels tall.
        Dim VisDlgAnagrafica As New dlgAnagrafica

        VisDlgAnagrafica.txtCercaXRagSociale.Text = strCarattere
        VisDlgAnagrafica.txtCercaXRagSociale.SelectionStart = VisDlgAnagrafica.txtCercaXRagSociale.Text.Length
        ' Coordinates are kept as strings and converted to Integer when the Point is built.
        Dim coordx As String
        Dim coordY As String

        coordx = Recuperacoordinate_Oggetto(txtNomInModifica, "X")
        coordY = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")

        Dim intWidth As Integer = txtNomInModifica.Width

        VisDlgAnagrafica.ClientSize = New Size(intWidth, 300)
        ' As an owned form, the dialog stays above this form. Show returns at once, so this form
        ' stays usable while the dialog is open.
        VisDlgAnagrafica.Owner = Me
        VisDlgAnagrafica.Location = New Point(coordx, coordY)
        VisDlgAnagrafica.Visualizza(Me, intTipoDocumento, 2, "Rag Sociale")
        VisDlgAnagrafica.Show()

    End Sub

    '' ----------------------------------------------------------------
    '' FINE - PARTE PER INSERIMENTO/MODIFICA DATI DITTA
    '' ----------------------------------------------------------------


    '' ----------------------------------------------------------------
    '' PARTE PER INSERIMENTO/MODIFICA ARTICOLI NEL DOC
    '' ----------------------------------------------------------------

    Private Sub txtDescrArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.GotFocus
        ' The description box is tinted while it has focus and set back by WhiteColor when focus
        ' leaves.
        YellowColor(txtDescrArticolo)
    End Sub
    Private Sub txtDescrArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.LostFocus
        WhiteColor(txtDescrArticolo)
    End Sub

    ''' <summary>
    ''' Opens the article search with no starting text, then puts focus back on the description box.
    ''' </summary>
    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        ApriDLgRicercaArticolo(Nothing)
        txtDescrArticolo.Focus()
    End Sub
    Public Sub VisualizzaFormDlgArticoli(strCarattere As String)

        ' Same layout as the company dialog: the article dialog is aligned to txtDescrArticolo,
        ' matches its width and is 300 pixels tall. Its search box gets the trimmed key, and
        ' Visualizza gets the trimmed current description.
        Dim coordx As String
        Dim coordY As String

        coordx = Recuperacoordinate_Oggetto(txtDescrArticolo, "X")
        coordY = Recuperacoordinate_Oggetto(txtDescrArticolo, "Y")

        Dim intWidth As Integer = txtDescrArticolo.Width

        Dim VisArticoli As New dlgArticoli
        VisArticoli.Owner = Me
        VisArticoli.Location = New Point(coordx, coordY)
        VisArticoli.ClientSize = New Size(intWidth, 300)
        VisArticoli.txtCercaXDescr.Text = Trim(strCarattere)
        VisArticoli.txtCercaXDescr.SelectionStart = VisArticoli.txtCercaXDescr.Text.Length
        VisArticoli.Visualizza(Me, intTipoDocumento, 1, Trim(txtDescrArticolo.Text), "Descrizione")
        VisArticoli.Show()

    End Sub

    Public Sub VisualizzaFormDlgArticoli_old(strCarattere As String)

        ' Computes the position by hand from the form's location, the description box's X, the
        ' panel's Y, both heights and fixed offsets of 15 and 73. Example: form at (100,50), box X
        ' 20 and height 20, panel Y 400 and height 60 give X = 100+20+15 = 135 and Y =
        ' 50+400+20+60+73 = 603.
        Dim coord_x_button As Integer = Me.Location.X
        Dim coord_y_button As Integer = Me.Location.Y

        Dim coord_x_txt As Integer = txtDescrArticolo.Location.X
        Dim coord_y_txt As Integer = txtDescrArticolo.Location.Y

        Dim intPosSommaleX As Integer = coord_x_button + txtDescrArticolo.Location.X
        Dim intPosSommaleY As Integer = coord_y_button + pannelloInsRapido.Location.Y

        Dim intAltezzaTXT As Integer = txtDescrArticolo.Height

        Dim intAltezzaButton As Integer = pannelloInsRapido.Height

        intPosSommaleY = intPosSommaleY + intAltezzaTXT + intAltezzaButton

        Dim VisArticoli As New dlgArticoli
        VisArticoli.Owner = Me
        VisArticoli.txtCercaXDescr.Text = strCarattere
        VisArticoli.txtCercaXDescr.SelectionStart = VisArticoli.txtCercaXDescr.Text.Length
        VisArticoli.ClientSize = New Size(txtDescrArticolo.Width + 5, 300)
        ' Makes the filter panel transparent and the two option labels white.
        VisArticoli.panModFiltroDlgAnagrafica.BackColor = Color.Transparent
        VisArticoli.opzCheiniziaPerDescr.ForeColor = Color.White
        VisArticoli.opzCheContieneDescr.ForeColor = Color.White

        VisArticoli.Location = New Point(intPosSommaleX + 15, intPosSommaleY + 73)

        VisArticoli.Visualizza(Me, intTipoDocumento, 1, Trim(txtDescrArticolo.Text), "Descrizione")
        VisArticoli.Show()

    End Sub
    Private Sub txtDescrArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrArticolo.KeyDown
        ' Every key pressed in the description box either resets the row entry, moves focus, or
        ' starts an article search.
        Select Case e.KeyCode
            ' Backspace clears the whole pending row rather than one character: description, ID
            ' and prices are emptied and the quantity goes back to 1. txtPrz4Dec gets a plain 0,
            ' while the two visible prices are formatted with SQL_intNumDecPrz decimals.
            Case Keys.Back
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing
                txtPrz4Dec.Text = 0
                txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtQta.Text = "1"

            ' Down arrow opens the search, passing the current description if there is one and
            ' nothing otherwise.
            Case Keys.Down
                If Len2(txtDescrArticolo.Text) = 0 Then
                    ApriDLgRicercaArticolo(Nothing)
                Else
                    ApriDLgRicercaArticolo(txtDescrArticolo.Text)
                End If

            Case Keys.Tab
                ' Arguments are forward, tab stops only, nested controls and wrap, so focus goes
                ' to the next tab stop and wraps after the last one.
                SelectNextControl(TryCast(sender, Control), True, True, True, True)

            Case Keys.Enter
                ' With no article chosen (empty ID or "0"), Enter opens the search instead of
                ' moving on.
                If Len2(txtIDArticolo.Text) = 0 Or txtIDArticolo.Text = "0" Then
                    ApriDLgRicercaArticolo(Nothing)
                Else
                    txtFocusSu.Text = "txtDescrArticolo"
                    SelectNextControl(TryCast(sender, Control), True, True, True, True)
                End If
            Case Keys.Back

            Case Else
                ' Letter, digit and space keys open the search with that key as the first
                ' character; other keys open nothing. NumPad0 to NumPad9 have codes 96 to 105.
                ' Subtracting 48 gives 48 to 57, the character codes of '0' to '9'. Example:
                ' NumPad7 is 103, minus 48 gives 55, which is '7'.
                If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then
                    'ricava il valore corrispondente nel range 0-9
                    Dim Number As Integer = e.KeyCode - 48
                    ApriDLgRicercaArticolo(Convert.ToChar(Number))
                ElseIf (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse e.KeyCode = Keys.Space Then
                    ' Letter, digit and space keys use the key code itself as a character code,
                    ' so Keys.A (65) always gives uppercase 'A'.
                    ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode))
                End If
            End Select

    End Sub

    Public Sub ApriDLgRicercaArticolo(strCarattere As String)
        ' A new dialog opens only if none named dlgArticoli is already open. Keys typed while it
        ' is open therefore open nothing more.
        If VerificaFormAperto("dlgArticoli") = False Then
            intElementoSel = 0


            VisualizzaFormDlgArticoli(strCarattere)

        End If
    End Sub

    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown
        Dim NumerodiRighe As Integer = dgDettagli.RowCount
    End Sub

    Private Sub dgDettagli_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDettagli.MouseClick
        'Menu Contestuale
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' On a right click, the clicked cell becomes the only selected one. HitTest returns -1
            ' for headers and empty space, and there nothing is selected and no menu appears.
            sender.ClearSelection()

            Dim ht As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            If ht.ColumnIndex <> -1 And ht.RowIndex <> -1 Then
                sender.CurrentCell = sender.Item(ht.ColumnIndex, ht.RowIndex)
                sender.Item(ht.ColumnIndex, ht.RowIndex).Selected = True


                'passiamo alla variabile l'ID dell'articolo riferito alla riga selezionata passando
                '...attraverso il nome delle celle
                Dim intIdArt As Integer = dgDettagli("IDarticolo", ht.RowIndex).Value
                ' Type codes 0 to 5 get their own caption. Any other value is captioned
                ' Nota/Servizio.
                Dim bitIsServizio As Integer = dgDettagli(nCol_IDTipologiaArt, ht.RowIndex).Value

                MenuDettagli.Show(MousePosition.X, MousePosition.Y)

                Dim strTIpoMenuArt As String

                Select Case bitIsServizio 'IdTipologiaArt            
                    Case 0
                        strTIpoMenuArt = "Articolo con Magazzino"
                    Case 1
                        strTIpoMenuArt = "Articolo Assemblato"
                    Case 2
                        strTIpoMenuArt = "Articolo Con Lotti/Scadenze"
                    Case 3
                        strTIpoMenuArt = "Articolo con Numero Seriale"
                    Case 4
                        strTIpoMenuArt = "Articolo Taglie e Colori"
                    Case 5
                        strTIpoMenuArt = "Articolo/Servizio Senza Magazzino"
                    Case Else
                        strTIpoMenuArt = "Nota/Servizio"
                End Select

                ' The first menu item serves as a caption showing the row's article type.
                MenuDettagli.Items(0).Text = strTIpoMenuArt
                ' Rows with ID 0 carry no article, so stock and open are disabled. Types 2 and 3
                ' keep stock enabled but disable opening the article.
                If intIdArt = 0 Then
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = False
                    MenuDettagli.Items("MnuApriArticolo").Enabled = False
                Else
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = True
                    MenuDettagli.Items("MnuApriArticolo").Enabled = True
                    '20240103 - Se articolo è con Lotto non si apre
                    If bitIsServizio = 2 Or bitIsServizio = 3 Then
                        MenuDettagli.Items("MnuApriArticolo").Enabled = False
                    End If

                End If
            End If

        End If
    End Sub
    Private Sub MnuElimina_Click(sender As Object, e As EventArgs) Handles MnuElimina.Click
        EliminaRiga()
    End Sub
    Private Sub MnuGiascenzaPerMagazzino_Click(sender As Object, e As EventArgs) Handles MnuGiascenzaPerMagazzino.Click
        ' Uses the current cell's row and skips the stock view when the ID is 0 or 99.
        Dim rowIndex As Integer = dgDettagli.CurrentCell.RowIndex
        Dim value As Integer = dgDettagli.Item(nCol_IDarticolo, rowIndex).Value
        If value <> 0 And value <> 99 Then
            visInfoDettArticolo(value)
        End If
    End Sub

    Private Sub MnuApriArticolo_Click(sender As Object, e As EventArgs) Handles MnuApriArticolo.Click

        ' Opens the row's article for editing, modally, then reselects the row.
        Dim rowIndex As Integer = dgDettagli.CurrentCell.RowIndex

        'valore della cella corrispondente al ID dell'articolo
        Dim value As Integer = dgDettagli.Item(nCol_IDarticolo, rowIndex).Value

        If value = 0 Then Exit Sub

        Dim pos As Integer

        ' The row index is saved before the modal form opens, so the row can be selected again
        ' after it closes.
        pos = dgDettagli.CurrentRow.Index

        Dim cmdMyCount = "SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = '" & value & "'"
        ' Counts matching articles first. If the article no longer exists, a self-closing message
        ' is shown instead.
        Dim Cerca As Integer = cl._sqlScalar_int(cmdMyCount, Nothing)

        If Cerca > 0 Then
            Dim vis_Art As New Form_Articoli
            ' Without privilege 3 for the connected user, the method returns before showing
            ' anything or reselecting the row.
            If verificaPrivilegi(3, intIDUtenteConnesso) = False Then Exit Sub
            vis_Art.Text = "Anagrafica Articoli - " & My.Application.Info.Title
            vis_Art.Owner = Me
            ' AttivaFiltroInCmb is 0 while PopolaComboBox runs and 1 afterwards. Warehouse
            ' settings are loaded and the list is filtered to this article before the form is
            ' switched to in-document edit mode.
            vis_Art.AttivaFiltroInCmb = 0
            vis_Art.PopolaComboBox()
            vis_Art.AttivaFiltroInCmb = 1 'riabilita il filtro
            vis_Art.ImpostazioniInizialiMagazzino(value)
            vis_Art.FIltraArticolo(value)
            vis_Art.MOdalitaMOdificaInDocumento()
            vis_Art.ShowDialog()
            bitmodificaInRiga = False
        Else
            MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
            Exit Sub
        End If

        ' Clears the selection on row 0, then selects the saved row. Both steps assume the grid
        ' still has rows.
        dgDettagli.Rows(0).Selected = False
        dgDettagli.Rows(pos).Selected = True

    End Sub


    ' ----------------------------------------------------------------
    '' FINE - PARTE PER INSERIMENTO/MODIFICA ARTICOLI NEL DOC
    '' ----------------------------------------------------------------

    Private Sub MnuSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaSu.Click
        SpostaRigaSù()

    End Sub
    Private Sub MnuSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaGiù.Click
        SpostaRigaGiù()
    End Sub

    Public Sub SpostaRigaSù()
        ' Moves the current row up one place by removing the same DataGridViewRow object and
        ' inserting it one index higher. Rows.Remove and Rows.Insert work only on an unbound grid.
        ' Example: current row 3 is removed and reinserted at 2; row 0 or an empty grid does
        ' nothing.
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim idx As Integer

        Dim rowIndex As Integer
        rowIndex = dgDettagli.CurrentCell.RowIndex

        If rowIndex <= 0 Then Exit Sub
        idx = rowIndex

        ' FullRowSelect is set while the moved row is selected so the whole row highlights. The
        ' Descrizione cell is then selected, and RowHeaderSelect is restored afterwards.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim selectedRow As DataGridViewRow = dgDettagli.Rows(idx)
        dgDettagli.Rows.Remove(selectedRow)
        dgDettagli.Rows.Insert(idx - 1, selectedRow)
        dgDettagli.Rows(idx - 1).Selected = True
        dgDettagli(dgDettagli.Columns("Descrizione").Index, idx - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, idx - 1)

        idx = idx - 1
        dgDettagli.Refresh()

        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True

    End Sub
    Public Sub SpostaRigaGiù()
        ' Mirror of SpostaRigaSù. The last row exits: with 5 rows, current index 4 is not below 4,
        ' so nothing moves.
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim idx As Integer

        Dim rowIndex As Integer
        rowIndex = dgDettagli.CurrentCell.RowIndex

        If rowIndex >= dgDettagli.Rows.Count - 1 Then Exit Sub
        idx = rowIndex

        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim selectedRow As DataGridViewRow = dgDettagli.Rows(idx)
        dgDettagli.Rows.Remove(selectedRow)
        dgDettagli.Rows.Insert(idx + 1, selectedRow)
        dgDettagli.Rows(idx + 1).Selected = True
        dgDettagli(dgDettagli.Columns("Descrizione").Index, idx + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, idx + 1)
        idx = idx + 1
        dgDettagli.Refresh()

        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True

    End Sub

    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As MouseEventArgs) Handles txtDescrArticolo.MouseMove

    End Sub

    Private Sub txtNumDDT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumDDT.KeyPress
        ' Turns an apostrophe into character 0, so it is not typed. Every other key passes through
        ' unchanged.
        Dim intChr As Short = Asc(e.KeyChar)
        If e.KeyChar = "'" Then intChr = 0
        e.KeyChar = Chr(intChr)
    End Sub

    Public Function VerificaModificaPrezzo(_intIDArt As Integer, _valPrzScontato As Decimal, _valprzUnitListinoCostruttore As Decimal)

        'intIDArticolo 'Memorizzo che articolo è al momento per evitare che ricalcoli ad ogni giro intero
        'inizio verifica per vedere se è necessario aggiornare i listini con la logica
        Dim decPrezzoFornitore As Decimal 'PrezzoFornitore
        ' Compares the passed supplier and discounted prices with those stored in ARTICOLI. If
        ' both are equal, it exits and leaves DTListini untouched. It returns no value.
        decPrezzoFornitore = cl._sqlScalar_dec("SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = '" & _intIDArt & "'")

        Dim decPrzAcqScontato As Decimal 'PrzAcqScontato
        decPrzAcqScontato = cl._sqlScalar_dec("SELECT PrzAcqScontato FROM ARTICOLI WHERE IDArticolo = '" & _intIDArt & "'")

        ' Decimal equality ignores scale, so 10.5 and 10.50 count as unchanged.
        If _valprzUnitListinoCostruttore = decPrezzoFornitore And _valPrzScontato = decPrzAcqScontato Then
            'fine verifica
            Exit Function
        End If

        'Aggiorniamo i listini

        Dim currentRow As DataRow() = DTListini.Select("IDArticolo='" & _intIDArt & "'")

        For Each row As DataRow In currentRow
            DTListini.Rows.Remove(row)
        Next


        ' Declared outside the loop; AutoUpd is reset for each list, so a list with no row for
        ' the article is skipped.
        Dim valFisso As Decimal
        Dim valSconto1 As Decimal
        Dim valPrezzo As Decimal
        Dim AutoUpd As Boolean
        Dim SQL_ValRic As Decimal
        Dim SQL_IDPrzBase As Integer
        Dim SQL_IDCodiceIva As Integer

        ' Lists 1 to 10 are read one at a time, with a separate reader for each.
        For _idListino As Integer = 1 To 10
            AutoUpd = False

            Dim sqlX As String = "SELECT AggAutomDaPrzBase,percRicarico, ImportoFisso," _
                   & " IDCodiceIva, Sconto1, IDPrzBase," _
                   & " Prezzo FROM TabListiniPrezzi WHERE IDListino = '" & _idListino & "'" _
                   & " AND IDArticolo ='" & _intIDArt & "'"

            Dim dar2 As SqlClient.SqlDataReader
            dar2 = cl._command_for_SqlDataReader(sqlX).ExecuteReader(CommandBehavior.CloseConnection)

            ' If several rows match, the last one read wins.
            While dar2.Read()
                SQL_ValRic = dar2("percRicarico")
                valFisso = dar2("ImportoFisso")
                SQL_IDCodiceIva = dar2("IDCodiceIva")
                valSconto1 = dar2("Sconto1")
                SQL_IDPrzBase = dar2("IDPrzBase")
                valPrezzo = dar2("Prezzo")
                AutoUpd = dar2("AggAutomDaPrzBase")
            End While

            dar2.Close()

            ' Only lists flagged AggAutomDaPrzBase are recalculated. Base 0 takes the supplier
            ' list price and base 100 the discounted price; any other base keeps the stored
            ' Prezzo. The result then goes through CalcolaListinoPrezzi with markup, discount and
            ' fixed amount, then through CalcoloIVA with the list's VAT code.
            If AutoUpd = True Then

                If SQL_IDPrzBase = 0 Then
                    valPrezzo = _valprzUnitListinoCostruttore
                ElseIf SQL_IDPrzBase = 100 Then
                    valPrezzo = _valPrzScontato
                End If

                Dim valPrzUnit = CalcolaListinoPrezzi(valPrezzo, SQL_ValRic, valSconto1, 0, 0, valFisso)

                'Andiamo a calcolare i prezzi aggiornati per ogni listino

                Dim ValprzUnitIvato As Decimal = CalcoloIVA(valPrzUnit, SQL_IDCodiceIva)

                Dim dritf As DataRow = DTListini.NewRow()

                dritf("IDArticolo") = _intIDArt
                dritf("IDListino") = _idListino
                dritf("Prezzo") = valPrzUnit
                dritf("PrezzoIvato") = ValprzUnitIvato

                DTListini.Rows.Add(dritf)

            End If
        Next


    End Function

    Public Sub AggiornaListiniMOdificati()

        ' The same table object is given to frmProcessListini. The rows are cleared only after
        ' ShowDialog returns, so the dialog works on the full set and the same changes are not
        ' passed again.
        Dim frmAggListini As New frmProcessListini
        frmAggListini.Owner = Me
        frmAggListini.DTListini = DTListini
        frmAggListini.ShowDialog()

        DTListini.Rows.Clear()

    End Sub


    Private Sub Form_DDTFornitori_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Maximizes the window when the chkMaxDocAcquisti setting is on.
        If _VisStatoCheckBox("chkMaxDocAcquisti", "") = True Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown

        Dim intIDListinoVen As Integer

        ' Runs on every key. The supplier check and the empty-text check come before the Enter
        ' test, so an empty box just keeps focus.
        If VerificaInserimentoFornitore() = False Then Exit Sub
        ' Type 17 passes the sale list selected in cmbListino; any other type passes 0.
        If intTipoDocumento = 17 Then
            intIDListinoVen = DbInteger(cmbListino.SelectedValue)
        Else
            intIDListinoVen = 0
        End If

        If Len2(txtCodMultiplo.Text) = 0 Then
            txtCodMultiplo.Focus()
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then

            Dim NumeroDiArticoli As Integer
            Dim strSqlCount As String
            strSqlCount = "SELECT COUNT (*) FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(
                            Apici(txtCodMultiplo.Text)) & "'"
            ' Exact matches decide the path: none falls back to a prefix search, several open a
            ' choice list, and exactly one fills the row.
            NumeroDiArticoli = cl._sqlScalar_int(strSqlCount, Nothing)

            If NumeroDiArticoli = 0 Then

                '15/09/2020
                'Nel caso in cui non venga trovato niente va ad effettuare una ricerca con carattere uguale..
                ' Ricerca per carattere uguale

                Dim strCountNoUguale As String
                ' Prefix search. Example: "ABC" has no exact match, but "ABC1" and "ABC2" give a
                ' count of 2, so the list opens with the starts-with option.
                strCountNoUguale = " SELECT COUNT(*) FROM  ARTICOLI WHERE CodiceMultiplo LIKE '" & Trim(
                                    Apici(txtCodMultiplo.Text)) & "%'"

                Dim intCOParz As Integer
                intCOParz = cl._sqlScalar_int(strCountNoUguale, Nothing)

                If intCOParz > 0 Then
                    Dim elencoArt As New selezionaArt
                    elencoArt.Owner = Me
                    elencoArt.opzCheInizianoPer.Checked = True
                    elencoArt.txtCodMultiplo.Text = txtCodMultiplo.Text
                    elencoArt.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, intIDListinoVen, Nothing, Nothing)
                    elencoArt.Text = My.Application.Info.Title & " - Elenco Articoli"
                    elencoArt.saltaUltimoFocus = True
                    elencoArt.txtCodMultiplo.Focus()
                    elencoArt.ShowDialog()
                    txtCodMultiplo.Focus()

                Else

                    ' With no prefix match either, the user may create the article. Yes plus
                    ' privilege 3 opens Form_Articoli as a new article carrying the typed code,
                    ' marked as inserted from a document. The same AttivaFiltroInCmb 0/1 order is
                    ' kept around PopolaComboBox.
                    If MessageBox.Show("Codice Multiplo non trovato. " _
                                   & vbCrLf & "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" _
                                   & vbCrLf & "Si: Registra e inserisci " _
                                   & vbCrLf & "No: Chiudi",
                                   My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim vCodMultiplo As String = Trim(txtCodMultiplo.Text)


                        Dim Vis_Art As New Form_Articoli
                        If verificaPrivilegi(3, intIDUtenteConnesso) = True Then

                            Vis_Art.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                            Vis_Art.Owner = Me
                            Vis_Art.AttivaFiltroInCmb = 0
                            Vis_Art.PopolaComboBox()
                            Vis_Art.PulisciCampi()
                            Vis_Art.NuovoArticolo()
                            Vis_Art.AttivaFiltroInCmb = 1 'riabilita il filtro
                            Vis_Art.intTipoDocAttivo = intTipoDocumento
                            Vis_Art.txtCodMultiplo.Text = vCodMultiplo
                            Vis_Art.bitInserimentoDaDoc = True
                            Vis_Art.ShowDialog()
                        End If
                    End If


                End If
            ElseIf NumeroDiArticoli > 1 Then

                ' Several exact matches open the list with the equal-code option, so the user
                ' picks one.
                Dim elencoArt As New selezionaArt
                elencoArt.Owner = Me
                elencoArt.opzUgualeACodArt.Checked = True
                elencoArt.txtCodMultiplo.Text = txtCodMultiplo.Text
                elencoArt.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, intIDListinoVen, Nothing, Nothing)
                elencoArt.Text = My.Application.Info.Title & " - Elenco Articoli"
                elencoArt.saltaUltimoFocus = True
                elencoArt.txtCodMultiplo.Focus()
                elencoArt.ShowDialog()

            Else

                Dim CodMultiploX As String = Trim(txtCodMultiplo.Text)

                'Procediamo nel popolare le textBox
                intIDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(
                            Apici(txtCodMultiplo.Text)) & "'", Nothing)

                txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))

                txtInserimentorapido(intIDArticolo)

                txtQta.Focus()
                txtQta.Focus()

                txtFocusSu.Text = "txtCodArticolo"

            End If

        End If
    End Sub

    Private Sub btnOraAttuale_Click(sender As Object, e As EventArgs) Handles btnOraAttuale.Click

        ' The date picker gets the current date and time. The time text is built from hour, minute
        ' and second, such as "9:5:7", and passed through a Date. That Date has no date part, so
        ' its text shows only the time in the system's long time format, for example "09:05:07".
        dteInizioTrasporto.Value = Now
        Dim ora As Date = CStr(Hour(TimeOfDay.ToString)) & ":" & Minute(TimeOfDay.ToString) & ":" & Second(TimeOfDay.ToString)
        txtOraTrasporto.Text = ora

    End Sub

    Public Sub PopolaCmbListino()

        Dim bitAbilitato As Boolean = True

        ' Loads enabled list descriptions with ID above 0, ordered by IDAzienda and then
        ' IDListino. The Boolean is concatenated into the SQL as text.
        Dim strSQLCerca As String = "SELECT Descrizione, IDListino FROM TabListiniDescrizione WHERE ID > '0' " _
                                        & " AND abilitato = '" & bitAbilitato & "' ORDER BY IDAzienda, IDListino"

        Dim dsListini As New DataSet
        'apriamo la connessione al DB
        dsListini = cl._DataSet(strSQLCerca, "TabListiniDescrizione")

        cmbListino.DataSource = dsListini.Tables("TabListiniDescrizione")
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"

    End Sub

    Private Sub lmk_AnnullaSpesaAggintiva_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lmk_AnnullaSpesaAggintiva.LinkClicked
        ' Removes the extra expense: ID and description are emptied, the rate is zeroed with 2
        ' decimals, and both amounts are zeroed with SQL_intNumDecTotDoc decimals before totals
        ' are recalculated.
        txtIdSpesa.Text = Nothing
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)

        CalcoloTotali()
    End Sub

    Private Sub btnSpese_Click(sender As Object, e As EventArgs) Handles btnSpese.Click
        intElementoSel = 0

        Dim strSpeseT As String
        Dim curImpSpese As Decimal
        Dim curAliqIvaSpesa As Decimal
        Dim curImpostaSpese As Decimal

        ' The current expense values are saved before the chooser opens. The three amount boxes
        ' must hold numbers, since the text is converted to Decimal implicitly.
        strSpeseT = Trim(txtSpesa.Text)
        curImpSpese = txtImportoSpese.Text
        curAliqIvaSpesa = txtAliqIvaSpesa.Text
        curImpostaSpese = txtImpostaSpesa.Text



        AperturaForm.VisSpese(Me, intTipoDocumento, "Ricavo")

        ' If nothing was chosen, the saved values are written back and reformatted. Otherwise the
        ' chosen ID is stored, the expense is computed and totals are recalculated.
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            txtSpesa.Text = strSpeseT
            txtImportoSpese.Text = FormatNumber(curImpSpese, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(curAliqIvaSpesa, 2)
            txtImpostaSpesa.Text = FormatNumber(curImpostaSpese, SQL_intNumDecTotDoc)
        Else
            txtIdSpesa.Text = intElementoSel
            Dim IdSpesa As Integer = intElementoSel
            CalcInserisciSpesa(IdSpesa)
            CalcoloTotali()
        End If
    End Sub

    Private Sub txtImportoSpese_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImportoSpese.KeyPress
        ' Allows digits, backspace (8), 24, '.', ',' and '-'; everything else becomes character 0
        ' and is not typed. A dot becomes a comma (44).
        Dim intChr As Short = Asc(e.KeyChar)

        If intChr < Keys.D0 And intChr <> 24 And intChr <> 8 And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then intChr = 0
        If intChr > 57 Then intChr = 0
        If e.KeyChar = "." Then intChr = 44

        ' A comma is refused as the first character or when the text already holds one past
        ' position 0. Example: in "12", typing "." gives "12,"; a second comma is refused because
        ' IndexOf returns 2.
        If txtImportoSpese.TextLength = 0 And intChr = 44 Then intChr = 0
        If intChr = 44 And txtImportoSpese.Text.IndexOf(",") > 0 Then
            intChr = 0
        End If

        e.KeyChar = Chr(intChr)
    End Sub
End Class
