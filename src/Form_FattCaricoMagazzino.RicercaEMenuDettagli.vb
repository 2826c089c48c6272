Imports System.Data.SqlClient

Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to False once the article master form opened from the row menu is closed.
    ''' </summary>
    Public bitmodificaInRiga As Boolean

    Friend WithEvents txtIdSpesa As TextBox
    Friend WithEvents txtImpostaSpesa As TextBox
    Friend WithEvents txtImportoSpese As TextBox
    Friend WithEvents txtSpesa As TextBox
    Friend WithEvents txtAliqIvaSpesa As TextBox

    ''' <summary>
    ''' Backspace and Space are ignored. Enter opens the supplier search empty. Any other typed
    ''' character opens it with that character already in the search box, so typing carries on
    ''' inside the dialog.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                ApriDLgRicerca(Nothing)
                Exit Sub
            ElseIf Not Char.IsControl(e.KeyChar) Then
                ApriDLgRicerca(e.KeyChar)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only one supplier search dialog is opened at a time. The shared selection is reset to 0
    ''' first, so an old choice cannot be read back as a new one.
    ''' </summary>
    Sub ApriDLgRicerca(ByVal strCarattere As String)
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    ''' <summary>
    ''' The dialog is placed at the supplier name box's position, with that box's width and a height
    ''' of 300. The caret goes after the prefilled text. It is shown modeless, so this method
    ''' returns before the user picks anything.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(ByVal strCarattere As String)
        Dim f As New dlgAnagrafica
        With f
            .txtCercaXRagSociale.Text = strCarattere
            .txtCercaXRagSociale.SelectionStart = .txtCercaXRagSociale.Text.Length

            Dim xClienti As String = Recuperacoordinate_Oggetto(txtNomInModifica, "X")
            Dim yClienti As String = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")
            Dim massimaLunghezzaClienti As Integer = txtNomInModifica.Width
            .ClientSize = New Size(massimaLunghezzaClienti, 300)
            .Owner = Me
            .Location = New Point(xClienti, yClienti)
            .Visualizza(Me, intTipoDocumento, 2, "Rag Sociale")
            .Show()
        End With
    End Sub

    Private Sub txtDescrArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.GotFocus
        YellowColor(txtDescrArticolo)
    End Sub

    Private Sub txtDescrArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.LostFocus
        WhiteColor(txtDescrArticolo)
    End Sub

    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        ApriDLgRicercaArticolo(Nothing)
        txtDescrArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Same placement rule as the supplier dialog, but anchored to the description box. The current
    ''' description is passed to Visualizza as the starting filter, and the typed character seeds
    ''' the search box.
    ''' </summary>
    Public Sub VisualizzaFormDlgArticoli(ByVal strCarattere As String)
        Dim xArticoli As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "X")
        Dim yArticoli As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "Y")
        Dim massimaLunghezzaArticoli As Integer = txtDescrArticolo.Width
        Dim f As New dlgArticoli
        With f
            .Owner = Me
            .Location = New Point(xArticoli, yArticoli)
            .ClientSize = New Size(massimaLunghezzaArticoli, 300)
            .txtCercaXDescr.Text = Trim(strCarattere)
            .txtCercaXDescr.SelectionStart = .txtCercaXDescr.Text.Length
            .Visualizza(Me, intTipoDocumento, 1, Trim(txtDescrArticolo.Text), "Descrizione")
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Backspace wipes the whole article entry rather than one character: the ID and description
    ''' are cleared, the prices go back to zero and the quantity to 1. Down opens the search with
    ''' the current text. Enter opens the search only when no article is chosen yet; otherwise it
    ''' records where focus came from and moves on.
    ''' </summary>
    Private Sub txtDescrArticolo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescrArticolo.KeyDown
        Dim Chiaveutilizzata As Keys = e.KeyCode

        If Chiaveutilizzata = Keys.Back Then
            txtDescrArticolo.Text = Nothing
            txtIDArticolo.Text = Nothing
            txtDescrArticolo.Text = Nothing
            txtIDArticolo.Text = Nothing
            txtPrz4Dec.Text = 0
            txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
            txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
            txtQta.Text = "1"
        ElseIf Chiaveutilizzata = Keys.Down Then
            If Len2(txtDescrArticolo.Text) = 0 Then
                ApriDLgRicercaArticolo(Nothing)
            Else
                ApriDLgRicercaArticolo(txtDescrArticolo.Text)
            End If
        ElseIf Chiaveutilizzata = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        ElseIf Chiaveutilizzata = Keys.Enter Then
            ' An empty ID and the text "0" both count as no article selected.
            If Len2(txtIDArticolo.Text) = 0 Or txtIDArticolo.Text = "0" Then
                ApriDLgRicercaArticolo(Nothing)
            Else
                ' txtFocusSu remembers that focus left from the description box, so other code can
                ' tell which entry path was used.
                txtFocusSu.Text = "txtDescrArticolo"
                SelectNextControl(sender, True, True, True, True)
            End If
        Else
            If Chiaveutilizzata = Keys.Back Then
                Exit Sub
            ElseIf Chiaveutilizzata >= 96 AndAlso Chiaveutilizzata <= 105 Then
                ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode - 48))
            ElseIf (Chiaveutilizzata >= Keys.A AndAlso Chiaveutilizzata <= Keys.Z) OrElse (Chiaveutilizzata >= Keys.D0 AndAlso Chiaveutilizzata <= Keys.D9) OrElse Chiaveutilizzata = Keys.Space Then
                ' For letter, top-row digit and space keys the key code equals the character code, so
                ' Keys.A (65) seeds the search with "A".
                ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Guards against a second article dialog and clears the shared selection before opening, in
    ''' the same way as ApriDLgRicerca.
    ''' </summary>
    Sub ApriDLgRicercaArticolo(ByVal strCarattere As String)
        If VerificaFormAperto("dlgArticoli") = False Then
            intElementoSel = 0
            VisualizzaFormDlgArticoli(strCarattere)
        End If
    End Sub

    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown
        Dim tRowNum As Integer = dgDettagli.RowCount

    End Sub

    ''' <summary>
    ''' A right click selects only the cell under the pointer, then shows the row menu. The first
    ''' menu item is relabelled with the article type of that row.
    ''' </summary>
    Private Sub dgDettagli_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDettagli.MouseClick
        If e.Button = MouseButtons.Right Then
            sender.ClearSelection()
            Dim hit As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            ' Clicks on headers or empty grid area give a row or column of -1; then no menu is
            ' shown.
            If (Not (hit.ColumnIndex = -1) And Not (hit.RowIndex = -1)) Then
                sender.Item(hit.ColumnIndex, hit.RowIndex).Selected = True
                Dim IDarticolo As Integer = dgDettagli.Item("IDarticolo", hit.RowIndex).Value
                Dim intTipoArt As Integer = dgDettagli.Item(nCol_IDTipologiaArt, hit.RowIndex).Value

                MenuDettagli.Show(Windows.Forms.Control.MousePosition.X, Windows.Forms.Control.MousePosition.Y)

                Dim strDescrTipoArt As String
                Select Case intTipoArt
                    Case 0
                        strDescrTipoArt = "Articolo con Magazzino"
                    Case 1
                        strDescrTipoArt = "Articolo Assemblato"
                    Case 2
                        strDescrTipoArt = "Articolo Con Lotti/Scadenze"
                    Case 3
                        strDescrTipoArt = "Articolo con Numero Seriale"
                    Case 4
                        strDescrTipoArt = "Articolo Taglie e Colori"
                    Case 5
                        strDescrTipoArt = "Articolo/Servizio Senza Magazzino"
                    Case Else
                        strDescrTipoArt = "Nota/Servizio"
                End Select

                MenuDettagli.Items(0).Text = strDescrTipoArt

                ' A row with article ID 0 has no article behind it, so the stock and open-article
                ' items are disabled. Types 2 and 3 keep the stock view but cannot be opened from
                ' here.
                If IDarticolo = 0 Then
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = False
                    MenuDettagli.Items("MnuApriArticolo").Enabled = False
                Else
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = True
                    MenuDettagli.Items("MnuApriArticolo").Enabled = True

                    If intTipoArt = 2 Or intTipoArt = 3 Then
                        MenuDettagli.Items("MnuApriArticolo").Enabled = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub MnuElimina_Click(sender As Object, e As EventArgs) Handles MnuElimina.Click
        EliminaRiga()
    End Sub

    ''' <summary>
    ''' Acts on the row of the current cell. It does nothing for ID 0, and the ID 99 is also skipped
    ''' before showing stock per warehouse.
    ''' </summary>
    Private Sub MnuGiascenzaPerMagazzino_Click(sender As Object, e As EventArgs) Handles MnuGiascenzaPerMagazzino.Click
        Dim intRiga As Integer
        intRiga = dgDettagli.CurrentCell.RowIndex
        Dim intIDArticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
        If intIDArticolo = 0 Then Exit Sub
        If intIDArticolo <> 99 Then
            visInfoDettArticolo(intIDArticolo)
        End If
    End Sub

    ''' <summary>
    ''' Before opening the article master, it counts matching ARTICOLI rows to check that the
    ''' article still exists; if it is gone, an auto-closing notice is shown and nothing opens. The
    ''' user also needs privilege 3.
    ''' </summary>
    Private Sub MnuApriArticolo_Click(sender As Object, e As EventArgs) Handles MnuApriArticolo.Click
        Dim intRiga As Integer
        intRiga = dgDettagli.CurrentCell.RowIndex
        Dim intIDArticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
        If intIDArticolo = 0 Then Exit Sub
        Dim intRigaCorrente As Integer = dgDettagli.CurrentRow.Index
        ' The row index is taken before the modal form opens, so the selection can be put back
        ' afterwards.
        Dim intNumArt As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'", Nothing)

        If intNumArt > 0 Then

            Dim fc As New Form_Articoli
            If verificaPrivilegi(3, intIDUtenteConnesso) = False Then Exit Sub
            With fc
                fc.Text = "Anagrafica Articoli" & " - " & My.Application.Info.Title
                fc.Owner = Me
                ' The combo filter is switched off while the combos are filled, then switched on
                ' before the article is loaded and filtered.
                fc.AttivaFiltroInCmb = 0
                fc.PopolaComboBox()
                fc.AttivaFiltroInCmb = 1
                fc.ImpostazioniInizialiMagazzino(intIDArticolo)
                fc.FIltraArticolo(intIDArticolo)
                fc.MOdalitaMOdificaInDocumento()
                ' Modal: the code below runs only after the article form is closed.
                fc.ShowDialog()
                bitmodificaInRiga = False
            End With
        Else
            MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
            Exit Sub
        End If

        ' rimetti il focus sulla prima riga e poi deseleziona il foxus altrimenti sulla prima non è selezionata ??? bug
        dgDettagli.Rows(0).Selected = False
        dgDettagli.Rows(intRigaCorrente).Selected = True
    End Sub

    Private Sub MnuSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaSu.Click
        SpostaRigaSù()
    End Sub

    Private Sub MnuSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaGiù.Click
        SpostaRigaGiù()
    End Sub

    ''' <summary>
    ''' The current row is removed and the same row object is reinserted one position higher, so its
    ''' cell values move with it. For example, with the current cell on row 3, that row goes to
    ''' index 2 and the old row 2 shifts to 3. The first row and an empty grid are left alone.
    ''' </summary>
    Public Sub SpostaRigaSù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim intRiga As Integer
        intRiga = dgDettagli.CurrentCell.RowIndex
        If intRiga <= 0 Then Exit Sub

        ' Full-row selection is switched on only while moving, so the moved row shows as selected;
        ' the grid then goes back to row-header selection.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim rigaSpostata As DataGridViewRow = dgDettagli.Rows(intRiga)

        dgDettagli.Rows.Remove(rigaSpostata)
        dgDettagli.Rows.Insert(intRiga - 1, rigaSpostata)
        dgDettagli.Rows(intRiga - 1).Selected = True
        ' non me la seleziona la cella giusta 
        dgDettagli(dgDettagli.Columns("Descrizione").Index, intRiga - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRiga - 1)
        ' metto qui il cambio di ICurrentROW e poi faccio il refresh 
        intRiga = intRiga - 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True

    End Sub

    ''' <summary>
    ''' Mirror of SpostaRigaSù: the last row cannot move down. Otherwise the row goes to index +1
    ''' and the row below it shifts up by one.
    ''' </summary>
    Public Sub SpostaRigaGiù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim intRiga As Integer
        intRiga = dgDettagli.CurrentCell.RowIndex
        If intRiga >= dgDettagli.Rows.Count - 1 Then Exit Sub

        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Dim rigaSpostata As DataGridViewRow = dgDettagli.Rows(intRiga)
        dgDettagli.Rows.Remove(rigaSpostata)
        dgDettagli.Rows.Insert(intRiga + 1, rigaSpostata)
        dgDettagli.Rows(intRiga + 1).Selected = True
        ' non me la seleziona la cella giusta 
        dgDettagli(dgDettagli.Columns("Descrizione").Index, intRiga + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRiga + 1)
        intRiga = intRiga + 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub

    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As MouseEventArgs) Handles txtDescrArticolo.MouseMove

    End Sub

    ''' <summary>
    ''' An apostrophe is turned into character code 0, so it never reaches the invoice number text.
    ''' </summary>
    Private Sub txtNumFatt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumFatt.KeyPress
        Dim keyascii As Int16 = CInt(Asc(e.KeyChar))
        If e.KeyChar = "'" Then keyascii = CShort(0)
        e.KeyChar = Chr(keyascii)
    End Sub

    ''' <summary>
    ''' Compares the supplier list price and the discounted purchase price from the invoice row with
    ''' those stored in ARTICOLI. If either differs, the article's pending rows in DTListini are
    ''' dropped and rebuilt for price lists 1 to 10. For example, stored 10.00 against an incoming
    ''' 12.00 triggers the rebuild.
    ''' </summary>
    Function VerificaModificaPrezzo(ByVal _intIDArt As Integer, ByVal _valPrzScontato As Decimal, ByVal _valprzUnitListinoCostruttore As Decimal)
        Dim FunDatiChk As Object
        Dim bitAggPrezzoBase As Boolean
        Dim PercRicaricoPerc As Decimal
        Dim PercRicaricoImp As Decimal
        Dim IDCodiceIva As Integer
        Dim PercSconto As Decimal
        Dim IDPrzBase As Integer
        Dim PrezzoLis As Decimal

        Dim valprzCostruttore As Decimal = cl._sqlScalar_dec("SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = " & _intIDArt)
        Dim PrzAcqScontato As Decimal = cl._sqlScalar_dec("SELECT PrzAcqScontato FROM ARTICOLI WHERE IDArticolo = " & _intIDArt)

        If _valprzUnitListinoCostruttore <> valprzCostruttore Or _valPrzScontato <> PrzAcqScontato Then

            ' Old pending rows for this article are removed first, so a repeated check leaves one
            ' row per list.
            Dim dwListini() As DataRow
            dwListini = DTListini.Select("IDArticolo = " & _intIDArt)

            For Each drw As DataRow In dwListini
                DTListini.Rows.Remove(drw)
            Next

            For i As Integer = 1 To 10
                ' If the settings query returns several rows, the last one read sets the values
                ' used below.
                Dim strSQLListini As String = "SELECT AggAutomDaPrzBase,percRicarico, ImportoFisso, IDCodiceIva, Sconto1, IDPrzBase, Prezzo FROM TabListiniPrezzi WHERE IDListino = " & i & " AND IDArticolo = " & _intIDArt
                Dim drListini As SqlDataReader = cl._command_for_SqlDataReader(strSQLListini).ExecuteReader(CommandBehavior.CloseConnection)
                bitAggPrezzoBase = False
                While drListini.Read
                    PercRicaricoPerc = drListini("percRicarico")
                    PercRicaricoImp = drListini("ImportoFisso")
                    IDCodiceIva = drListini("IDCodiceIva")
                    PercSconto = drListini("Sconto1")
                    IDPrzBase = drListini("IDPrzBase")
                    PrezzoLis = drListini("Prezzo")
                    bitAggPrezzoBase = drListini("AggAutomDaPrzBase")
                End While
                drListini.Close()


                ' Only lists flagged for automatic update from a base price get a new row; the
                ' others keep their prices. IDPrzBase 0 takes the incoming supplier price, 100
                ' takes the incoming discounted price, and any other value keeps the list's stored
                ' Prezzo as the base.
                If bitAggPrezzoBase = True Then
                    If IDPrzBase = 0 Then
                        PrezzoLis = _valprzUnitListinoCostruttore
                    ElseIf IDPrzBase = 100 Then
                        PrezzoLis = _valPrzScontato
                    End If

                    Dim PrezzoListinoNetto As Decimal
                    Dim PrezzoListinoIvato As Decimal
                    ' Net price from the base with percentage markup, discount and fixed amount;
                    ' the gross price then adds VAT by the list's VAT code.
                    PrezzoListinoNetto = Modulo_AggiornaListini.CalcolaListinoPrezzi(PrezzoLis, PercRicaricoPerc, PercSconto, 0, 0, PercRicaricoImp)

                    PrezzoListinoIvato = Modulo_IvaPredefinita.CalcoloIVA(PrezzoListinoNetto, IDCodiceIva)

                    Dim DRow2 As DataRow = DTListini.NewRow()        'create new row instance.
                    DRow2("IDArticolo") = _intIDArt
                    DRow2("IDListino") = i
                    DRow2("Prezzo") = PrezzoListinoNetto
                    DRow2("PrezzoIvato") = PrezzoListinoIvato

                    DTListini.Rows.Add(DRow2)    'finally add row to the table.

                End If
            Next
        End If

        Return FunDatiChk
    End Function

    ''' <summary>
    ''' The same table object is handed to frmProcessListini in a modal dialog. It is emptied only
    ''' after that dialog closes, so the next price check starts from no pending changes.
    ''' </summary>
    Sub AggiornaListiniMOdificati()
        Dim f As New frmProcessListini
        f.Owner = Me
        f.DTListini = DTListini
        f.ShowDialog()
        DTListini.Rows.Clear()
    End Sub

    Private Sub Form_FattCaricoMagazzino_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A user setting decides whether purchase documents open maximised.
        If _VisStatoCheckBox("chkMaxDocAcquisti", "") = True Then
            ' apro le form massimizzate
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Runs on every key press in the box, but only after VerificaInserimentoFornitore passes. An
    ''' empty box just keeps focus, so Enter with no code does nothing.
    ''' </summary>
    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown

        If VerificaInserimentoFornitore() = False Then Exit Sub

        If Len2(txtCodMultiplo.Text) = 0 Then
            txtCodMultiplo.Focus()
            Exit Sub
        End If

        Dim chiaveutilizzata As Keys
        chiaveutilizzata = e.KeyCode

        If chiaveutilizzata = Keys.Enter Then
            ' Exact match count on the multiple code; the text is trimmed and passed through Apici
            ' before going into the query.
            Dim intNumArtMul As Integer = cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(Apici(txtCodMultiplo.Text)) & "'", Nothing)
            ' No exact match: if some codes start with the typed text, the selection list opens in
            ' starts-with mode. For example, "AB1" matches "AB12" through LIKE 'AB1%'. Otherwise
            ' the user is offered a new article prefilled with the code.
            If intNumArtMul = 0 Then

                If cl._sqlScalar_int(" SELECT COUNT(*) FROM  ARTICOLI WHERE CodiceMultiplo LIKE '" & Trim(Apici(txtCodMultiplo.Text)) & "%'", Nothing) > 0 Then

                    Dim fs As New selezionaArt
                    With fs
                        .Owner = Me
                        .opzCheInizianoPer.Checked = True
                        .txtCodMultiplo.Text = txtCodMultiplo.Text
                        .DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, 0, Nothing, Nothing)
                        .Text = My.Application.Info.Title & " - " & "Elenco Articoli"
                        .saltaUltimoFocus = True
                        .txtCodMultiplo.Focus()
                        .ShowDialog()

                    End With
                    txtCodMultiplo.Focus()
                Else

                    If MessageBox.Show("Codice Multiplo non trovato. " & vbCrLf & "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" & vbCrLf & "Si: Registra e inserisci " & vbCrLf & "No: Chiudi", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim strCodMul As String = Trim(txtCodMultiplo.Text)
                        Dim f As New Form_Articoli
                        ' Creating an article needs privilege 3. The form is cleared, put in
                        ' new-article mode, given the document type and the code, and flagged as
                        ' opened from a document.
                        If verificaPrivilegi(3, intIDUtenteConnesso) = False Then Exit Sub
                        With f
                            .Text = "Anagrafica Articoli" & " - " & My.Application.Info.Title
                            .Owner = Me
                            .AttivaFiltroInCmb = 0
                            .PopolaComboBox()
                            .PulisciCampi()
                            .NuovoArticolo()
                            .AttivaFiltroInCmb = 1
                            .intTipoDocAttivo = intTipoDocumento
                            .txtCodMultiplo.Text = strCodMul
                            .bitInserimentoDaDoc = True
                            .ShowDialog()
                        End With
                    End If

                End If
            ElseIf intNumArtMul > 1 Then
                ' apro la form di selezione ricerca multipla
                Dim fs As New selezionaArt
                With fs
                    .Owner = Me
                    .opzUgualeACodArt.Checked = True
                    .txtCodMultiplo.Text = txtCodMultiplo.Text
                    .DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, 0, Nothing, Nothing)
                    .Text = My.Application.Info.Title & " - " & "Elenco Articoli"
                    .saltaUltimoFocus = True
                    .txtCodMultiplo.Focus()
                    .ShowDialog()
                End With

            Else

                ' Exactly one match: the article ID and description are loaded, the row is
                ' inserted straight away, and focus goes to the quantity.
                Dim strCodMul As String = Trim(txtCodMultiplo.Text)
                intIDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(Apici(txtCodMultiplo.Text)) & "'", Nothing)
                txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))

                ' INSERIMENTO RAPIDO RIGA

                txtInserimentorapido(intIDArticolo)
                txtQta.Focus()
                ' questi due doppi sono per bug a cui non riesco a risalire 
                txtQta.Focus()
                ' Records that the row came from the code entry path.
                txtFocusSu.Text = "txtCodArticolo"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the extra charge by zeroing its ID, description, rate, amount and VAT. Totals and
    ''' instalments are then recalculated, since both include the charge.
    ''' </summary>
    Private Sub lmk_AnnullaSpesaAggintiva_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lmk_AnnullaSpesaAggintiva.LinkClicked
        txtIdSpesa.Text = Nothing
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        CalcoloTotali()
        InserisciRateInCollection()
    End Sub

    Private Sub btnSpese_Click(sender As Object, e As EventArgs) Handles btnSpese.Click

        ' The current charge values are kept before the dialog opens. If the user picks nothing
        ' (selection still 0), they are written back, so the fields end up as before.
        intElementoSel = 0
        Dim intIDSpesa As Integer
        Dim tmpDescrSpesaPrecedente As String = Trim(txtSpesa.Text)
        Dim tmpImpSpesaPrecedente As Decimal = CDec(txtImportoSpese.Text)
        Dim tmpAliqIvaSpesaPrecedente As Decimal = CDec(txtAliqIvaSpesa.Text)
        Dim tmpImpIvaSpesaPrecedente As Decimal = CDec(txtImpostaSpesa.Text)

        VisSpese(Me, intTipoDocumento, "Ricavo")
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            txtSpesa.Text = tmpDescrSpesaPrecedente
            txtImportoSpese.Text = FormatNumber(tmpImpSpesaPrecedente, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(tmpAliqIvaSpesaPrecedente, 2)
            txtImpostaSpesa.Text = FormatNumber(tmpImpIvaSpesaPrecedente, SQL_intNumDecTotDoc)
        Else
            ' A picked charge is stored by its ID and calculated, then totals and instalments are
            ' refreshed in that order.
            txtIdSpesa.Text = CStr(intElementoSel)
            intIDSpesa = intElementoSel
            CalcInserisciSpesa(intIDSpesa)
            CalcoloTotali()
            InserisciRateInCollection()
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, minus, codes 8 and 24, and a decimal separator. A dot is turned into a
    ''' comma, for example "12.5" becomes "12,5". A comma is refused as the first character and when
    ''' one is already present past the start. Every other key becomes code 0.
    ''' </summary>
    Private Sub txtImportoSpese_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImportoSpese.KeyPress
        Dim keyascii As Int16 = CInt(Asc(e.KeyChar))
        If (keyascii < 48 And keyascii <> 24 And keyascii <> 8) And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then
            keyascii = CShort(0)
        ElseIf keyascii > 57 Then
            keyascii = CShort(0)
        End If
        If e.KeyChar = "." Then keyascii = CShort(44)
        If txtImportoSpese.TextLength = 0 And keyascii = 44 Then keyascii = CShort(0)
        If keyascii = 44 And txtImportoSpese.Text.IndexOf(",") > 0 Then keyascii = CShort(0)
        e.KeyChar = Chr(keyascii)
    End Sub

    ''' <summary>
    ''' Empty amount or rate count as zero. VAT is amount × rate / 100, so 50 at 22 gives 11. All
    ''' three fields are reformatted, then totals and instalments are recalculated.
    ''' </summary>
    Private Sub txtImportoSpese_Validated(sender As Object, e As EventArgs) Handles txtImportoSpese.Validated
        If bitAvviaFiltro = True Then
            Dim imp As Decimal
            Dim aliq As Decimal
            Dim tmpImpSpesa As Decimal
            Dim tmpAliqSpesa As Decimal

            If Len2(txtImportoSpese.Text) = 0 Then
                tmpImpSpesa = CDec(0)
            Else
                tmpImpSpesa = DbDecimal(txtImportoSpese.Text)
            End If

            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                tmpAliqSpesa = CDec(0)
            Else
                tmpAliqSpesa = DbDecimal(txtAliqIvaSpesa.Text)
            End If

            imp = DbDecimal(tmpImpSpesa * tmpAliqSpesa / 100)

            txtImportoSpese.Text = FormatNumber(tmpImpSpesa, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(tmpAliqSpesa, 2)
            txtImpostaSpesa.Text = FormatNumber(imp, SQL_intNumDecTotDoc)
            CalcoloTotali()
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as the charge amount box, applied to the VAT rate.
    ''' </summary>
    Private Sub txtAliqIvaSpesa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIvaSpesa.KeyPress
        Dim keyascii As Int16 = CInt(Asc(e.KeyChar))
        If (keyascii < 48 And keyascii <> 24 And keyascii <> 8) And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then
            keyascii = CShort(0)
        ElseIf keyascii > 57 Then
            keyascii = CShort(0)
        End If
        If e.KeyChar = "." Then keyascii = CShort(44)
        If txtAliqIvaSpesa.TextLength = 0 And keyascii = 44 Then keyascii = CShort(0)
        If keyascii = 44 And txtAliqIvaSpesa.Text.IndexOf(",") > 0 Then keyascii = CShort(0)
        e.KeyChar = Chr(keyascii)
    End Sub
End Class
