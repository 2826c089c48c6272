Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Linq

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The column of the grid's current cell decides whether filtering applies. The sender is
        ' treated as the editing TextBox of that cell, so typing in any other column passes
        ' through untouched.
        Dim ContaTextBox As Integer = dgDettagli.CurrentCell.ColumnIndex
        ' Only the quantity, the two price columns and the three discount columns are limited to
        ' numeric input.
        If ContaTextBox = nCol_Quantità Or ContaTextBox = nCol_PrzIvaEscl Or ContaTextBox = ncol_PrzIvaIncl Or ContaTextBox = nCol_Sconto1 Or ContaTextBox = nCol_Sconto2 Or ContaTextBox = nCol_Sconto3 Then
            Dim ctr As System.Windows.Forms.TextBox = sender
            AddHandler ctr.KeyPress, AddressOf TextBox_KeyPress
            Dim key As Short
            ' Filtering works on the character code. Digits keep their code, and backspace and the
            ' codes 24, 44, 45 and 46 pass the first test. Anything else becomes zero: typing "a"
            ' (97) is above Keys.D9, whose value 57 equals the code of "9", so it is zeroed.
            key = Asc(e.KeyChar)
            'azzero il tasto punteggiatura
            If key < Keys.D0 And key <> 24 And key <> Keys.Back And key <> 44 And key <> 45 And key <> 46 Then
                key = 0
            ElseIf key > Keys.D9 Then
                key = 0
            End If
            ' A dot is turned into a comma, so both keys enter the separator used elsewhere on
            ' this screen, as in "0 x 0,00". For example, typing "." in a cell holding "12" gives
            ' "12,".
            If e.KeyChar = "." Then
                key = 44
            End If
            'Azzero la premuta del tasto punti se il punto è presente 1 sola volta
            If key = 44 And ctr.Text.IndexOf(",") >= 0 Then
                ' A second comma is refused: typing "." or "," in "12,5" finds a comma already
                ' present, so the key becomes zero.
                key = 0
            End If
            'Azzero la premuta del tasto "-" se è presente 1 sola volta
            If key = 45 And ctr.Text.IndexOf("-") >= 0 Then
                ' The minus sign is refused once any "-" is in the text, wherever it sits, because
                ' the check ignores the caret position.
                key = 0
            End If
            ' Writing the filtered code back replaces the character the TextBox receives, so a
            ' zeroed key arrives as character code zero instead of the typed one.
            e.KeyChar = Chr(key)
            RemoveHandler ctr.KeyPress, AddressOf TextBox_KeyPress

        End If

    End Sub

#Region "CLICK EVENTI"
    Private Sub chkMostraCostiRicavi_Click(sender As Object, e As EventArgs) Handles chkMostraCostiRicavi.Click
        ' The new checkbox state is stored in the configuration under the checkbox name and this
        ' form's name before the layout is changed.
        Call Mod_CreaFileConfig._Agg_StatoCheckBox("chkMostraCostiRicavi", Me.Name, chkMostraCostiRicavi.Checked)
        MostraNascondiTextEColonneCostiRIcavi()
    End Sub
    ''' <summary>
    ''' Keeps two pairs of total boxes in step. When costs and revenues are shown, the real totals
    ''' and the TotImponibileRicavo grid column appear and the zero placeholders hide; when hidden,
    ''' the reverse happens, so exactly one box of each pair is visible.
    ''' </summary>
    Public Sub MostraNascondiTextEColonneCostiRIcavi()
        If chkMostraCostiRicavi.Checked = True Then
            panCostiERicavi.Visible = True
            txtTotCosto_Zero.Visible = False
            txtTotRicavo_zero.Visible = False
            txtTotCosto.Visible = True
            txtTotRicavo.Visible = True
            dgDettagli.Columns("TotImponibileRicavo").Visible = True
        Else
            panCostiERicavi.Visible = False
            txtTotCosto_Zero.Visible = True
            txtTotRicavo_zero.Visible = True
            txtTotCosto.Visible = False
            txtTotRicavo.Visible = False
            dgDettagli.Columns("TotImponibileRicavo").Visible = False
        End If
    End Sub
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) _
    Handles btnApriDlgAnagrafica.Click, txtCliente.Click
        'OCCORRE AZZERARE LA VARIABILI PUBILCHE
        'in modo che exception selezionato dalla griglia a meno che non siamo in revisione doc o ho già selezionato il cliente
        intElementoSel = 0

        ' Passing Nothing opens the customer search with an empty filter, since a TextBox turns a
        ' Nothing Text into an empty string.
        Call ApriDLgRicerca(Nothing)

    End Sub
    ''' <summary>
    ''' Opens the customer search only if no dlgAnagrafica is already open, so repeated clicks never
    ''' stack dialogs. strCarattere seeds the search box.
    ''' </summary>
    Public Sub ApriDLgRicerca(strCarattere As String)
        If Not VerificaFormAperto("dlgAnagrafica") Then
            'OCCORRE AZZERARE LA VARIABILI PUBILCHE
            'in modo che exception selezionato dalla griglia a meno che non siamo in revisione doc o ho già selezionato il cliente
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim dlg = New dlgAnagrafica()
        dlg.txtCercaXRagSociale.Text = strCarattere
        ' The caret goes after the seeded text so further typing appends to it.
        dlg.txtCercaXRagSociale.SelectionStart = dlg.txtCercaXRagSociale.Text.Length

        ' The dialog is placed at the position reported for txtCliente, made as wide as that box
        ' and 300 pixels high, so it sits over the customer field like a drop-down.
        Dim Coord_X As String = Recuperacoordinate_Oggetto(txtCliente, "X")
        Dim Coord_Y As String = Recuperacoordinate_Oggetto(txtCliente, "Y")

        'width text cerca articolo
        Dim dblWidth As Integer = txtCliente.Width

        dlg.ClientSize = New Size(dblWidth, 300)
        dlg.Owner = Me
        dlg.Location = New Point(Coord_X, Coord_Y)

        ' Show is modeless, so the check below runs at once, before the user has picked a
        ' customer, and sees the customer ID the document already had.
        dlg.Visualizza(Me, 0, 1, "Rag Sociale")
        dlg.Show()
        'Se il documento non è stato salvato mostro abbiamo scelto da dialog mostro il tasto Associa cliente
        If txtIDCliente.Text = 0 Then
            'disabilito label nome cliente sopra per associare il cliente quando il documento  temporaneo e IDCliente = 0
            Call ImpostaXClienteGenerico()
        End If
    End Sub
    Private Sub txtCliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtCliente)
    End Sub
    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtCliente)
    End Sub
    ''' <summary>
    ''' Moving the form closes whichever floating dialog is open, because each was placed at
    ''' coordinates taken from a control when it opened and would no longer line up with it. The
    ''' ElseIf chain closes only the first one found on each Move event.
    ''' </summary>
    Private Sub VBTouch_ScreenMove(sender As Object, e As EventArgs) Handles Me.Move
        'DETTAGLI ARTICOLO
        If VerificaFormAperto("dlgArticoli") Then
            Call ChiusuraForm_PerNome("dlgArticoli")

            'DLG ANAGRAFICA
        ElseIf VerificaFormAperto("dlgAnagrafica") Then
            Call ChiusuraForm_PerNome("dlgAnagrafica")

            'NUMERAZIONE
        ElseIf VerificaFormAperto("dlgNumerazione") Then
            Call ChiusuraForm_PerNome("dlgNumerazione")
        End If

    End Sub
    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown
        Dim NumRow As Long = dgDettagli.RowCount
    End Sub
    Private Sub dgDettagli_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDettagli.MouseClick
        'Mi Posso Muovere in tutto il datagrid volo si il contextMeny devo vedere la riga sotto il cursore trovo l'indice della riga
        'devo controllare che le coordinate non siano sull row Header

        'Devo sempre deselzionare l'intero datagrid se no appaiono piu righe selezionate deselziono tutto
        If e.Button = Windows.Forms.MouseButtons.Right Then
            sender.ClearSelection()
            ' HitTest maps the click point to row and column indexes. A click outside any cell
            ' leaves the menu closed and the selection empty.
            Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            'LE COORDINATE NON SONO SULL'HEADER DI COLONNA O SUL ROW HEADER -1 IDENTIFICA ROWHEADER QUINDI ESCLUDO TUTTA LA RIGA
            If (hti.ColumnIndex <> -1) And (hti.RowIndex <> -1) Then
                'TUTTA LA RIGA IN FASE DI EVIDENZIAMENTO
                dgDettagli.CurrentCell = dgDettagli.Item(hti.ColumnIndex, hti.RowIndex)
                sender.Item(hti.ColumnIndex, hti.RowIndex).Selected = True

                ' The article ID and type are read from the clicked row, not from the current
                ' cell, so the menu describes the line under the pointer.
                Dim Idarticolo As Integer = dgDettagli.Item("IDarticolo", hti.RowIndex).Value
                Dim idtipologia As Integer = dgDettagli.Item(ncol_IDTipologiaArt, hti.RowIndex).Value
                'posizione puntatore mouse
                'se essite nel grid
                MenuDettagli.Show(Control.MousePosition.X, Control.MousePosition.Y)

                Dim dblDG_MenuStripNameArt As String
                ' The first menu item becomes a title naming the line's article type. For example,
                ' type 1 shows "Articolo Assemblato", and any value outside 0 to 5 falls through
                ' to "Nota/Servizio".
                Select Case idtipologia
                    Case 0
                        dblDG_MenuStripNameArt = "Articolo con Magazzino"
                    Case 1
                        dblDG_MenuStripNameArt = "Articolo Assemblato"
                    Case 2
                        dblDG_MenuStripNameArt = "Articolo Con Lotti/Scadenze"
                    Case 3
                        dblDG_MenuStripNameArt = "Articolo con Numero Seriale"
                    Case 4
                        dblDG_MenuStripNameArt = "Articolo Taglie e Colori"
                    Case 5
                        dblDG_MenuStripNameArt = "Articolo/Servizio Senza Magazzino"
                    Case Else
                        ' id 99 fasi  SQL_inseriscosolofase
                        dblDG_MenuStripNameArt = "Nota/Servizio"
                End Select

                'titolo del menustrip copia articolo visto il caso 
                ' 99  = fasi  SQL_inseriscosolofase
                MenuDettagli.Items(0).Text = dblDG_MenuStripNameArt

                ' Lines with article ID 0 disable both the stock item and the open-article item.
                ' For any other ID both are enabled, except that types 2 and 3 keep the
                ' open-article item disabled.
                If Idarticolo = 0 Then
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = False
                    MenuDettagli.Items("MnuApriArticolo").Enabled = False

                Else
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = True
                    MenuDettagli.Items("MnuApriArticolo").Enabled = True
                    If idtipologia = 2 Or idtipologia = 3 Then
                        MenuDettagli.Items("MnuApriArticolo").Enabled = False
                    End If

                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' After the line is removed, the display returns to its idle text with quantity 0 and price
    ''' 0,00.
    ''' </summary>
    Private Sub MnuElimina_Click(sender As Object, e As EventArgs) Handles MnuElimina.Click
        'ClienteConscontrinoaziende5 dovrebbe azzerare anche le Q per mantenere la pedenza
        Call EliminaRiga()

        'Ripulisco le Q x 
        txtDisplayDescr.Text = "REPARTO " & vbCrLf & "0 x 0,00"
        txtDisplay.Text = "0"

    End Sub
    Private Sub MnuImpostaColonne_Click(sender As Object, e As EventArgs) Handles MnuImpostaColonne.Click
        ' Column setup opens modally and is told which form and which document type it configures.
        Dim frmIC As New FrmImpostaCol
        With frmIC
            .Owner = Me
            .FormChiamante = Me.Name
            .intIDTipoDOc = intTipoDocumento
            .ShowDialog()
        End With
    End Sub
    Private Sub MnuGiascenzaPerMagazzino_Click(sender As Object, e As EventArgs) Handles MnuGiascenzaPerMagazzino.Click
        ' Works on the row of the grid's current cell. IDs 0 and 99 are skipped, so stock per
        ' warehouse opens only for other article IDs.
        Dim irow As Integer = dgDettagli.CurrentCell.RowIndex
        Dim intIDArt As Integer = dgDettagli.Item(nCol_IDarticolo, irow).Value
        If Not (intIDArt = 0 Or intIDArt = 99) Then
            visInfoDettArticolo(intIDArt)
        End If
    End Sub
    Private Sub MnuApriArticolo_Click(sender As Object, e As EventArgs) Handles MnuApriArticolo.Click
        'funzioanmento f2
        Dim irow As Integer = dgDettagli.CurrentCell.RowIndex
        Dim intIDArt As Integer = dgDettagli.Item(nCol_IDarticolo, irow).Value
        'Codice Asterisco
        If intIDArt = 0 Then Exit Sub
        '__________________________________________________________________________________________________________________
        'per lo storico lotti non deve aprire il corpo articolo
        'verifico anche che l'articolo non sia stato cancellato lo gestisco con msg Label
        Dim intIndex As Integer = dgDettagli.CurrentRow.Index
        ' Existence is checked with COUNT(*), so a missing article yields 0 rather than no row,
        ' and the auto-closing message is shown instead of the form.
        Dim intRowDg_IDArt As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)
        If intRowDg_IDArt > 0 Then
            ' If verificaPrivilegi fails, the method returns at once: the form is never shown and
            ' the row reselection at the end is skipped.
            Dim frmArt As New Form_Articoli
            'Verifica Privilegi Utente
            If verificaPrivilegi(3, intIDUtenteConnesso) = False Then
                'Uscire senza fare Nulla
                Exit Sub
            End If
            frmArt.Text = "Anagrafica Articoli - " & My.Application.Info.Title
            frmArt.Owner = Me
            'disattivo la barra di ricerca xche mi interferisce e mi scatena l'unload
            frmArt.AttivaFiltroInCmb = 0
            'contrlloper la ricercacmb ora non la stà utilizzando
            frmArt.PopolaComboBox()
            'ripristino la barra dei comandi x la ricerca d iqusta form
            frmArt.AttivaFiltroInCmb = 1
            ' Order matters here. The combo is filled while the search filter is off, and then
            ' warehouse settings, the filter on this single article and edit-in-document mode are
            ' applied, all before the modal ShowDialog.
            frmArt.ImpostazioniInizialiMagazzino(intIDArt)
            'devo filtare il 
            frmArt.FIltraArticolo(intIDArt)
            'momentaneamnete lascino riattivarlo dopo aver fatto copia articolo se no dà errore su form_articoli_unload verifica quantità maggiore di 1 dopo che inserisco il primo articolo
            frmArt.MOdalitaMOdificaInDocumento()
            frmArt.ShowDialog()
            ' After the article window closes, bitmodificaInRiga is reset to False whether or not
            ' anything was changed there.
            bitmodificaInRiga = False
        Else
            MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
            Exit Sub
        End If

        'Devo riselezionare la riga solo l'intero datagrid se no appaiono piu righe selezionate deselziono tutto
        dgDettagli.Rows(0).Selected = False
        ' Row 0 is deselected and the row that was current is selected again, so one row stays
        ' highlighted after the modal window.
        dgDettagli.Rows(intIndex).Selected = True


    End Sub
    Private Sub MnuSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaSu.Click
        Call SpostaRigaSù()
    End Sub
    Private Sub MnuSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaGiù.Click
        Call SpostaRigaGiù()
    End Sub
    ''' <summary>
    ''' Moves the current line up one place by removing its row object and inserting it again at the
    ''' index above. For example, with the cursor on row 3 the row goes to index 2 and the former
    ''' row 2 becomes 3. Nothing happens on an empty grid or on the first row. Rows.Insert only
    ''' works on a grid not bound to a data source.
    ''' </summary>
    Public Sub SpostaRigaSù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim intRigaCorrente As Integer = dgDettagli.CurrentCell.RowIndex
        If intRigaCorrente <= 0 Then Exit Sub

        ' Full-row selection is on only while the moved row is highlighted; afterwards the grid
        ' goes back to RowHeaderSelect.
        dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect

        Dim r As DataGridViewRow = dgDettagli.Rows(intRigaCorrente)
        dgDettagli.Rows.Remove(r)
        dgDettagli.Rows.Insert(intRigaCorrente - 1, r)
        dgDettagli.Rows(intRigaCorrente - 1).Selected = True
        ' The Descrizione cell of the moved row is also selected, keeping the highlight on that
        ' row at its new index.
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, intRigaCorrente - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRigaCorrente - 1)
        intRigaCorrente = intRigaCorrente - 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Mirrors SpostaRigaSù by moving the row to the index below. The last row, at index Count - 1,
    ''' cannot move: with 5 rows and the cursor on row 4 the grid stays unchanged.
    ''' </summary>
    Public Sub SpostaRigaGiù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim intRigaCorrente As Integer = dgDettagli.CurrentCell.RowIndex
        If intRigaCorrente >= dgDettagli.Rows.Count - 1 Then Exit Sub
        dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect

        Dim r As DataGridViewRow = dgDettagli.Rows(intRigaCorrente)
        dgDettagli.Rows.Remove(r)
        dgDettagli.Rows.Insert(intRigaCorrente + 1, r)
        dgDettagli.Rows(intRigaCorrente + 1).Selected = True
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, intRigaCorrente + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRigaCorrente + 1)
        intRigaCorrente = intRigaCorrente + 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub
    Private Sub dlgNumerazione_Click(sender As Object, e As EventArgs) _
    Handles dlgNumerazione.Click, cmbNr2.Click
        ' Both the numbering button and the series combo open the numbering search with no seed
        ' text.
        Call ApriDLgRicercaNumSec(Nothing)
    End Sub
    Public Sub ApriDLgRicercaNumSec(strCarattere As String)

        ' As with the customer search, a second dialog is never opened while one is shown. Focus
        ' returns to the barcode box in either case.
        If Not VerificaFormAperto("dlgNumerazione") Then
            'OCCORRE AZZERARE LA VARIABILI PUBILCHE
            'in modo che exception selezionato dalla griglia a meno che non siamo in revisione doc
            intElementoSel = 0
            'estraggo le serie presenti in archivio in automatico
            VisualizzaDlgNumSec(strCarattere)
        End If
        txtBarcode.Focus()

    End Sub
    Public Sub VisualizzaDlgNumSec(strCarattere As String)
        Dim dlgNum = New dlgNumerazione
        dlgNum.txtCercaXDescr.Text = strCarattere
        dlgNum.txtCercaXDescr.SelectionStart = dlgNum.txtCercaXDescr.Text.Length
        Dim Coord_X, Coord_Y As String
        Coord_X = Recuperacoordinate_Oggetto(cmbNr2, "X")
        Coord_Y = Recuperacoordinate_Oggetto(cmbNr2, "Y")

        'width text cerca articolo
        Dim dblWidth As Integer = cmbNr2.Width
        ' The numbering dialog is sized and placed like the customer dialog, but under cmbNr2 and
        ' as wide as it. It receives the document type, and Show returns at once.
        dlgNum.ClientSize = New Size(dblWidth, 300)

        dlgNum.Owner = Me

        dlgNum.Location = New Point(Coord_X, Coord_Y)
        dlgNum.BackColor = Color.LightGray
        dlgNum.Visualizza(Me, intTipoDocumento)
        'visualizza serve els sitoone che per restituire le variabili pubbliche per poteor visualizzare solo i dati nella 
        dlgNum.Show()
    End Sub
    ''' <summary>
    ''' Recomputes the document number when the series combo is validated, but only while Registra
    ''' is true. The number comes from SQL_NuovoNumeroDoc using the document date's year, the
    ''' trimmed series (empty if none) and the document type.
    ''' </summary>
    Private Sub cmbNr2_Validating(sender As Object, e As CancelEventArgs)

        Try
            If Not Registra Then Exit Sub
            Dim dtData As DateTime = DataDoc.Value.Date
            ' The year comes from the DataDoc picker, not from the current date, so a document
            ' dated in an earlier year is numbered within that year.
            intAnnoDocumento = dtData.Year

            Dim strser As String = ""
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then strser = "" Else strser = Trim(cmbNr2.Text)
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strser, intTipoDocumento)

            ' The number box holds only the number; the year is shown beside it as "/" followed by
            ' the four digits.
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)

        Catch ex As Exception
            ' Any failure is reported, and when an event argument exists validation is cancelled
            ' so focus stays on the combo. The Nothing check also lets the method run with e =
            ' Nothing.
            MessageBox.Show("Errore durante la validazione della numerazione documento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore numerazione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If e IsNot Nothing Then
                e.Cancel = True
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the stored receipt-printed flag of the document whose ID is in txtIDFattura. With an
    ''' empty or zero ID nothing happens, and otherwise the user must confirm first.
    ''' </summary>
    Private Sub opzScontrinoOK_Click(sender As Object, e As EventArgs) Handles opzScontrinoOK.Click

        Dim dblIdDocSel As Integer
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then dblIdDocSel = 0 Else dblIdDocSel = Convert.ToInt32(txtIDFattura.Text)
        If dblIdDocSel = 0 Then Exit Sub
        Dim Msgstampa As String
        Msgstampa = "Attenzione vuoi cambiare lo stato di stampa dello scontrino?"
        Dim result2 = MessageBox.Show(Msgstampa, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If result2 = DialogResult.Yes Then
            Dim bitScontrinostampato As Boolean
            ' The stored value is the opposite of the box's current check state: an unchecked box
            ' stores True and becomes checked. The Boolean is concatenated as the text True or
            ' False, which SQL Server converts to a bit.
            If Not opzScontrinoOK.Checked Then
                bitScontrinostampato = True
                cl.UpdateQuery("UPDATE TabDocumenti SET [ScontrinoEmesso] = '" & bitScontrinostampato & "' WHERE IDDocumento = '" & dblIdDocSel & "'")
                opzScontrinoOK.Checked = True
            Else
                bitScontrinostampato = False
                cl.UpdateQuery("UPDATE TabDocumenti SET [ScontrinoEmesso] = '" & bitScontrinostampato & "' WHERE IDDocumento = '" & dblIdDocSel & "'")
                opzScontrinoOK.Checked = False
            End If
            txtBarcode.Focus()
        ElseIf result2 = DialogResult.No Then
            txtBarcode.Focus()
        End If


    End Sub
#End Region

#Region "SUBROUTINE/FUNCTION"

    ''' <summary>
    ''' Adds the product of a pressed button to the document lines, using the list ID in
    ''' cmbMagazzino and a quantity, then clears txtXDisplay and txtQtaRep.
    ''' </summary>
    Public Sub InserisciProdottiInDg(intIDArtBtn As Integer)
        ' se nuova riga assegno IDlistino visуta con prodotto selezionato
        Dim IDListino As Integer = CInt(cmbMagazzino.SelectedValue)
        ' RECUPERO QUANTITA IN DISPLAY
        Dim dblQta As Decimal = 1
        ' The quantity defaults to 1. Only when the display caption reads "(X)" is the typed
        ' number used: "3" gives 3, and an empty display gives 0.
        If Trim(txtDisplayDescr.Text) = "(X)" Then
            Dim dblQta2 As Decimal
            If VerificaLunghezzaNulla.Len2(txtDisplay.Text) = 0 Then dblQta2 = 0 Else dblQta2 = CDec(txtDisplay.Text)
            dblQta = dblQta2
        End If

        Call AggiornaDataGrid(dblQta, IDListino, intIDArtBtn)
        txtXDisplay.Text = Nothing
        txtQtaRep.Text = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the product buttons from scratch. Existing UserCtrButton controls are removed and
    ''' disposed, new empty buttons are created, and they are refilled in sale mode for the category
    ''' in intIDCategoriaSelez.
    ''' </summary>
    Public Sub ClearTextBox()
        For Each c In FlowLayoutPanelArt.Controls.Cast(Of Control)().ToList()
            If TypeOf c Is UserCtrButton Then
                FlowLayoutPanelArt.Controls.Remove(c)
                'controllo condizione per deferenziare
                c.dispose()
            End If
        Next
        Call CreaPulsanti()
        Call FiltraArticoliInPulsanti(intIDCategoriaSelez, False)
    End Sub
    ''' <summary>
    ''' Creates _NumPulsantiInVB empty buttons numbered from 1, storing the number in Tag and in the
    ''' name. FiltraArticoliInPulsanti later uses Tag to pair each button with its labels, and each
    ''' button starts as a placeholder with dashes and a hidden price.
    ''' </summary>
    Public Sub CreaPulsanti()
        Dim intIDPulsante As Integer
        'creo i puslsanti
        For intIDPulsante = 1 To _NumPulsantiInVB()
            'per creare un puslante sono costretto a creare un controllo e passarlo classe
            Dim UCButton As New UserCtrButton
            'modificato 18_07_2014
            UCButton.Tag = intIDPulsante
            UCButton.Name = "UserCtrButton" & intIDPulsante
            'resetto changi non seleziono alcun articolo x tutti i cont
            UCButton.lblPrzArt.Visible = False
            UCButton.lblDescrArt.Text = "-----------------------"
            UCButton.lblDescrArt.BorderStyle = BorderStyle.None
            ' Clicks are handled by the button's own EventoClick.
            AddHandler UCButton.Click, AddressOf UCButton.EventoClick
            FlowLayoutPanelArt.Controls.Add(UCButton)
        Next
    End Sub
    ''' <summary>
    ''' Fills every product button for one category from ARTICOLI_POS_VB. A row matching the button
    ''' number and the category, with bitCategPos False, supplies the ID, caption and price. With
    ''' chkConfigPulsanti True, empty buttons show "ASSOCIA PRODOTTO"; otherwise they stay blank
    ''' placeholders.
    ''' </summary>
    Public Sub FiltraArticoliInPulsanti(intIDcateg As Integer, chkConfigPulsanti As Boolean)
        Dim TxtDescrArt As String
        Dim IDArt As Integer
        Dim intIDPulsante As Integer
        Dim dblPrezzoListino As Decimal
        ' The price list selected in cmbListino picks the price column: list 2 reads column
        ' Listino2.
        Dim IntIDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)

        Dim strStringComandoSql As String
        For Each c As Control In FlowLayoutPanelArt.Controls
            TxtDescrArt = Nothing
            'devo farmi restituire da ogni pulsante l'id pulsante dove clicco 
            'prima estraggo l'IDPulsante dal Tag dell User ID Btn e poi dopo richiamo la stessa routine per caricare
            intIDPulsante = Convert.ToInt32(c.Tag)
            ' Child controls are found by name across the whole form and taken at index Tag - 1,
            ' so button 3 uses the third match of each name. This holds only while the nth match
            ' belongs to the nth button created by CreaPulsanti.
            Dim lblDescrArt = DirectCast(Me.Controls.Find("lblDescrArt", True)(intIDPulsante - 1), System.Windows.Forms.Label)

            Dim lblConfigArt = DirectCast(Me.Controls.Find("lblConfigArt", True)(intIDPulsante - 1), System.Windows.Forms.Label)
            Dim lblPrzArt = DirectCast(Me.Controls.Find("lblPrzArt", True)(intIDPulsante - 1), System.Windows.Forms.Label)

            Dim imgArt = DirectCast(Me.Controls.Find("imgArt", True)(intIDPulsante - 1), System.Windows.Forms.PictureBox)
            Dim txtIDArt = DirectCast(Me.Controls.Find("txtIDArticolo", True)(intIDPulsante - 1), System.Windows.Forms.TextBox)
            Dim txtIDCategoria = DirectCast(Me.Controls.Find("txtIDCateg", True)(intIDPulsante - 1), System.Windows.Forms.TextBox)
            Dim txtIDPulsante = DirectCast(Me.Controls.Find("txtIDpulsante", True)(intIDPulsante - 1), System.Windows.Forms.TextBox)
            ' salvo identificoativo per quale pulsante sto cliccando ada estrarre e descrizione articolo

            'CARICO COMBO IDARTICOLO RIEMPIO LA COMBO NON VISIBILE 
            txtIDPulsante.Text = intIDPulsante
            ' The button's hidden boxes keep its slot number and the category just loaded.
            txtIDCategoria.Text = intIDcateg
            'reset immagine
            If imgArt.Image IsNot Nothing Then imgArt.Image.Dispose()
            imgArt.Image = Nothing
            'reset config art
            lblConfigArt.Visible = False
            'reset prezzo
            lblPrzArt.Visible = True
            'DEVO SELEZIONARE ID , DESCRIZIONE PER PULSANTE, PREZZO X QAUNDO AGGIUNGO L'ARTICOLO SE SI E QUESTO NON TROVATO
            'DEVE DARE UN MSG IN 
            Dim strListino As String = Trim("Listino" & Convert.ToString(IntIDListino))
            ' One query and one connection run per button, so 20 buttons mean 20 round trips. If
            ' several rows match, the loop keeps the last row's values, and a NULL price reads as
            ' 0.
            strStringComandoSql = "SELECT IDArticolo, DescrBtn, " & strListino & " FROM ARTICOLI_POS_VB WHERE IDPulsante = '" & intIDPulsante & "' AND bitCategPos = 'False' AND IDCategoria = '" & intIDcateg & "'"
            Dim cn As New SqlConnection(strConnServer())
            Dim dataread As SqlDataReader
            cn.Open()
            Dim cm As New SqlCommand(strStringComandoSql, cn)

            dataread = cm.ExecuteReader(CommandBehavior.CloseConnection)
            Do While dataread.Read()
                'sto creando una query con 2 ris attesti se la categoria si ripete i campi id art e descrbtn ritornano sempre gli stessi valore e si sovrascrivne le var inveceil prezzo per piu categorie varierà quindi subito prendo prezzo
                IDArt = dataread("IDArticolo")
                TxtDescrArt = Trim(dataread("DescrBtn").ToString())
                If dataread(strListino) Is DBNull.Value Then
                    dblPrezzoListino = 0
                Else
                    dblPrezzoListino = dataread(strListino)
                End If
            Loop
            cn.Close()
            ' TxtDescrArt is reset to Nothing for each button, so an empty caption here means no
            ' row matched or its DescrBtn was blank.
            If VerificaLunghezzaNulla.Len2(TxtDescrArt) = 0 Then
                txtIDArt.Text = Nothing
                If chkConfigPulsanti = True Then
                    lblDescrArt.ForeColor = Color.Firebrick
                    lblDescrArt.Text = "ASSOCIA PRODOTTO"
                    lblPrzArt.Text = "€ 0.00"
                    lblConfigArt.Visible = True
                Else
                    lblPrzArt.Visible = False
                    lblDescrArt.Text = "-----------------------"
                    lblDescrArt.BorderStyle = BorderStyle.None
                End If
            Else
                ' A matched button shows its caption, its ID, and a price formatted with the
                ' document's decimal count and currency, and then its picture is loaded.
                lblDescrArt.Text = TxtDescrArt
                txtIDArt.Text = IDArt
                lblPrzArt.Text = Format(dblPrezzoListino, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
                ImmagineArticolo(IDArt, imgArt)
                ' Configuration mode marks assigned buttons with the config label and a light
                ' background; sale mode uses dark blue text and hides the config label.
                If chkConfigPulsanti = True Then
                    'devo selezionare solo il cont cliccato
                    intIDPulsante = Convert.ToInt32(c.Tag)
                    lblConfigArt.Visible = True
                    lblDescrArt.BackColor = Color.GhostWhite
                    lblDescrArt.ForeColor = Color.Black
                    lblConfigArt.Visible = True
                Else
                    lblDescrArt.BackColor = Color.AliceBlue
                    lblDescrArt.ForeColor = Color.DarkBlue
                    lblConfigArt.Visible = False
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads an article picture into the given PictureBox, with _tipologiaPathArticoli choosing
    ''' where the file lives. "NoCopia" reads the full stored path, "Locale" looks in
    ''' AllegatiArticoli inside the archive folder under the application directory, and
    ''' "Personalizzato" looks in the user-set folder. Any other value, or a missing file, leaves
    ''' the box unchanged, so callers wanting a blank box clear it first, as
    ''' FiltraArticoliInPulsanti does.
    ''' </summary>
    Public Sub ImmagineArticolo(ByVal intIDArt As Integer, ByVal ctrImgArticolo As PictureBox)

        Dim strPercorsoImmagine As String = Nothing
        Dim strNomeImgWithExt As String
        Dim strTypePath As String = _tipologiaPathArticoli()

        Select Case strTypePath
            Case "NoCopia"
                'Legge file sempre da cartella di Salvataggio
                strPercorsoImmagine = cl.sqlScalar_str("SELECT PathFileImmagine FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")

            Case "Locale" ' cartella Archivio/Allegati Pos
                strNomeImgWithExt = cl.sqlScalar_str("SELECT NomeFileImmagine FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")
                strPercorsoImmagine = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiArticoli\" & strNomeImgWithExt

            Case "Personalizzato" 'AllegatiArticoli Posto da Utente
                strNomeImgWithExt = cl.sqlScalar_str("SELECT NomeFileImmagine FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")
                strPercorsoImmagine = Trim(_pathAllegatiArticoli()) & "\" & strNomeImgWithExt
        End Select

        ' In VB a Nothing string equals "", so an unset path fails the first test, and File.Exists
        ' also returns False for it.
        If strPercorsoImmagine <> "" And System.IO.File.Exists(strPercorsoImmagine) Then
            ' si legge il file dei dati e lo carichiamo nella picutrebox
            Dim bmp As Bitmap
            Using bmpFile As New Bitmap(strPercorsoImmagine)
                bmp = New Bitmap(bmpFile)
            End Using
            Dim imgPrecedente As Image = ctrImgArticolo.Image
            ctrImgArticolo.Image = bmp
            If imgPrecedente IsNot Nothing Then imgPrecedente.Dispose()

        End If

        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Refreshes one button according to _VBancoTastoScelta. "Conferma" reloads its article,
    ''' caption, price and image from ARTICOLI_POS_VB, and "AnnullaPulsante" returns it to the
    ''' unassigned "ASSOCIA PRODOTTO" state. Any other value changes nothing but focus.
    ''' </summary>
    Public Sub AggiornaTastiProdotti(ByVal intIDcateg As Integer, ByVal ctrImgArticolo As PictureBox, ByVal ctrIlblDescrArt As System.Windows.Forms.Label, ByVal ctrllblPrzArt As System.Windows.Forms.Label, ByVal intIDPulsante As Integer, ByVal ctrtxtIDArt As TextBox)
        Dim TxtDescrArtUpdate As String
        Dim IDArtUpdate As Integer
        Dim dblPrezzoListinoUpdate As Decimal
        'Potrebbe tornare utile x validare l'utente se ha i privilegi x la vendita dei prodotti
        Select Case _VBancoTastoScelta
            Case "Conferma"
                ' Here the price always comes from Listino1, whatever list cmbListino shows.
                Dim intlistino As Integer = 1
                Dim strListinoUpdate As String = Trim("Listino" & Convert.ToString(intlistino))
                Dim strStringComandoSql As String
                strStringComandoSql = "SELECT IDArticolo, DescrBtn, " & strListinoUpdate & " FROM ARTICOLI_POS_VB WHERE IDPulsante = '" & intIDPulsante & "' AND bitCategPos = 'False' AND IDCategoria = '" & intIDcateg & "'"
                Dim cn As New SqlConnection(strConnServer())
                Dim dataread As SqlDataReader
                cn.Open()
                Dim cm2 As New SqlCommand(strStringComandoSql, cn)
                dataread = cm2.ExecuteReader(CommandBehavior.CloseConnection)
                Do While dataread.Read()
                    'sto creando una query con 2 ris attesti se la categoria si ripete i campi id art e descrbtn ritornano sempre gli stessi valore e si sovrascrivne le var inveceil prezzo per piu categorie varierà quindi subito prendo prezzo
                    IDArtUpdate = dataread("IDArticolo")
                    TxtDescrArtUpdate = Trim(dataread("DescrBtn").ToString())
                    If dataread(strListinoUpdate) Is DBNull.Value Then
                        dblPrezzoListinoUpdate = 0
                    Else
                        dblPrezzoListinoUpdate = dataread(strListinoUpdate)
                    End If
                Loop
                ' If no row matched, the button gets an empty caption, ID 0 and price 0.
                cn.Close()
                ctrllblPrzArt.Text = Format(dblPrezzoListinoUpdate, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
                ctrIlblDescrArt.Text = Trim(TxtDescrArtUpdate)
                ctrtxtIDArt.Text = IDArtUpdate
                ctrIlblDescrArt.BackColor = Color.GhostWhite
                ctrIlblDescrArt.ForeColor = Color.Black
                ImmagineArticolo(IDArtUpdate, ctrImgArticolo)
            Case "AnnullaPulsante"
                ctrIlblDescrArt.ForeColor = Color.Firebrick
                ctrIlblDescrArt.Text = "ASSOCIA PRODOTTO"
                ctrllblPrzArt.Text = "€ 0.00"
                ctrtxtIDArt.Text = Nothing
                ctrImgArticolo.Image = Nothing
        End Select
        ' Focus returns to the barcode box in every case.
        txtBarcode.Focus()

    End Sub

#End Region

    ''' <summary>
    ''' Dialogs opened with this form as Owner close together with it.
    ''' </summary>
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        'sono andato io diretto sulla home page principale dove posso vedere tutte le ultime fatture emesse
        Me.Close()

    End Sub


End Class
