Imports System.Data.SqlClient

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the unpaid instalments so that they, plus the paid ones, equal the document
    ''' total. Example: total 1000, one paid row of 300 and two unpaid rows gives 700 / 2 = 350 on
    ''' each unpaid row. No rounding is applied, so 100 over 3 unpaid rows leaves 33.333… in each.
    ''' </summary>
    Public Sub RIcalcolaRAteNonSaldate()
        Dim TotImpDaSaldare As Decimal
        Dim ImpRata As Decimal
        Dim ImportoRata As Decimal
        Dim TotatleDaStaldare As Decimal

        ' CDec throws if the VAT-inclusive total text is not a valid number, so this must run only
        ' after that box holds a formatted amount.
        Dim TotDocumento As Decimal = CDec(txtTotIvato.Text)
        Dim nRateDaPareggiare As Integer = 0

        ' Despite its name, TotImpDaSaldare adds up the rows already marked paid, while unpaid
        ' rows are only counted.
        For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
            If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                nRateDaPareggiare = nRateDaPareggiare + 1
            Else
                ImpRata = CDec(dgRatePagamenti.Item("dgImportoRata", i).Value)
                TotImpDaSaldare = TotImpDaSaldare + ImpRata
            End If
        Next

        ' What is still owed, i.e. the document total minus everything already paid.
        TotatleDaStaldare = TotDocumento - TotImpDaSaldare

        ' Spreading needs both something left to pay and at least one unpaid row. If the paid rows
        ' already cover the total, the else branch drops the unpaid rows. With no unpaid rows,
        ' neither branch changes anything.
        If TotatleDaStaldare > 0 And nRateDaPareggiare <> 0 Then
            ImportoRata = TotatleDaStaldare / nRateDaPareggiare
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    dgRatePagamenti.Item("dgImportoRata", i).Value = ImportoRata
                End If
            Next
        Else
            ' Walking from the last row to the first lets rows be removed without shifting the
            ' indexes still to be visited.
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                End If
            Next
        End If

        'imposto il saldo dei pagamenti
        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' Saves the checkbox state in the form's configuration under this form's name. Ticking it also
    ''' recalculates the package count at once, while unticking leaves existing counts as they are.
    ''' </summary>
    Private Sub opzCalcolaColliAut_Click(sender As Object, e As EventArgs) Handles opzCalcolaColliAut.Click
        Dim bitVis As Boolean

        If opzCalcolaColliAut.Checked = True Then
            bitVis = True
            CalcNumColli()
        Else
            bitVis = False
        End If

        Mod_CreaFileConfig._Agg_StatoCheckBox("opzCalcolaColliAut", Me.Name, bitVis)
    End Sub

    ''' <summary>
    ''' Opens the scanner dialog modally, pointed at the customer's folder and tied to this
    ''' document's ID.
    ''' </summary>
    Private Sub btnScansiona_Click(sender As Object, e As EventArgs) Handles btnScansiona.Click
        Dim strCartellaCLiente As String
        Dim IDAnagrafica As Integer

        ' An empty customer ID falls back to 0 for the folder lookup. Non-numeric text would make
        ' CInt throw.
        If VerificaLunghezzaNulla.Len2(txtIDAnagrafica.Text) = 0 Then
            IDAnagrafica = 0
        Else
            IDAnagrafica = CInt(txtIDAnagrafica.Text)
        End If

        strCartellaCLiente = ModSQL_ANAGRAFICA._pathcartellaNominativo(IDAnagrafica)

        Dim f As New frmScansiona
        f.Owner = Me
        f._NomeFormPadre = Me.Name
        f._strCartellaCLiente = strCartellaCLiente
        f._intIDTabella = intIDDocumento
        f._NomeTabella = "TabDocumenti"
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Keystroke filter for the numeric detail columns. In any other column the key passes
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim ColumnIndex As Integer = dgDettagli.CurrentCell.ColumnIndex
        If ColumnIndex <> nCol_Quantità _
        And ColumnIndex <> ncol_NumColli _
        And ColumnIndex <> nCol_PrzIvaEscl _
        And ColumnIndex <> ncol_PrzIvaIncl _
        And ColumnIndex <> nCol_Sconto1 _
        And ColumnIndex <> nCol_Sconto2 _
        And ColumnIndex <> nCol_Sconto3 _
        Then
            Exit Sub
        End If

        Dim txt As TextBox
        txt = sender
        AddHandler txt.KeyPress, AddressOf TextBox_KeyPress  'x sicurezza

        ' Codes below 48, except the few listed, and any code above 57 are replaced by 0, so the
        ' typed character does not reach the cell.
        Dim numero As Short
        numero = Asc(e.KeyChar)

        If numero < 48 And numero <> 24 And numero <> 8 And numero <> 44 And numero <> 45 And numero <> 46 Then
            numero = 0
        ElseIf numero > 57 Then
            numero = 0
        End If
        ' A typed full stop is turned into a comma, so both keys enter the same decimal separator.
        If CStr(e.KeyChar) = "." Then numero = 44

        ' At most one comma and one minus sign per cell. Example: with "12,5" already in the cell,
        ' pressing "." is turned into a comma, then zeroed.
        If numero = 44 And txt.Text.IndexOf(",") >= 0 Then numero = 0
        If numero = 45 And txt.Text.IndexOf("-") >= 0 Then numero = 0

        e.KeyChar = Chr(numero)

        RemoveHandler txt.KeyPress, AddressOf TextBox_KeyPress  'x sicurezza
    End Sub
    ''' <summary>
    ''' The state is saved before the visibility change, so the form opens with the same choice next
    ''' time.
    ''' </summary>
    Private Sub chkMostraCostiRicavi_Click(sender As Object, e As EventArgs) Handles chkMostraCostiRicavi.Click
        'salvo lo stato della chech box dei costi ricavi
        Mod_CreaFileConfig._Agg_StatoCheckBox("chkMostraCostiRicavi", Me.Name, chkMostraCostiRicavi.Checked)
        MostraNascondiTextEColonneCostiRIcavi()
    End Sub
    ''' <summary>
    ''' Keeps two sets of total boxes that overlap: the "_Zero" set is shown while costs are hidden
    ''' and the real totals while they are shown, and the margin column in the grid follows the same
    ''' choice.
    ''' </summary>
    Public Sub MostraNascondiTextEColonneCostiRIcavi()

        If chkMostraCostiRicavi.Checked = True Then
            txtTotCosto_Zero.Visible = False
            txtTotRicavo_zero.Visible = False
            txtTotPercRIcavo_Zero.Visible = False
            txtTotCosto.Visible = True
            txtTotRicavo.Visible = True
            txtTotPercRIcavo.Visible = True
            dgDettagli.Columns("TotImponibileRicavo").Visible = True
        Else
            txtTotCosto_Zero.Visible = True
            txtTotRicavo_zero.Visible = True
            txtTotPercRIcavo_Zero.Visible = True
            txtTotCosto.Visible = False
            txtTotRicavo.Visible = False
            txtTotPercRIcavo.Visible = False
            dgDettagli.Columns("TotImponibileRicavo").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Highlights the customer box while the mouse is over it; MouseLeave and LostFocus turn it
    ''' white again.
    ''' </summary>
    Private Sub txtNomInModifica_MouseMove(sender As Object, e As MouseEventArgs) Handles txtNomInModifica.MouseMove
        txtNomInModifica.BackColor = Color.LightYellow
    End Sub
    Private Sub txtNomInModifica_MouseLeave(sender As Object, e As EventArgs) Handles txtNomInModifica.MouseLeave
        WhiteColor(txtNomInModifica)
    End Sub
    ''' <summary>
    ''' The search pop-ups are placed at the screen position of their text box when opened, so a
    ''' moved form would leave them out of place. Only the first open one found is closed on each
    ''' Move event.
    ''' </summary>
    Private Sub Form_Documenti_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgArticoli") = True Then
            ChiusuraForm_PerNome("dlgArticoli")
        ElseIf VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        ElseIf VerificaFormAperto("dlgNumerazione") = True Then
            ChiusuraForm_PerNome("dlgNumerazione")

        End If
    End Sub
    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseMove
        txtDescrArticolo.BackColor = Color.LightYellow
    End Sub
    Private Sub txtDescrArticolo_MouseLeave(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseLeave
        WhiteColor(txtDescrArticolo)
    End Sub
    ''' <summary>
    ''' Fills the new-row entry fields for article intIDArt: unit price net and gross of VAT, VAT
    ''' code, warehouse and, on type-4 documents, the reorder quantity. Any exception, such as an
    ''' empty customer ID or a failed query, is shown and ends the method with the remaining fields
    ''' left as they were.
    ''' </summary>
    Public Sub txtInserimentorapido(ByVal intIDArt As Integer)
        Dim PrezzoUnit As Decimal
        Dim PrezzoUnitIvato As Decimal

        Try
            If bitAvviaFiltro = False Then Exit Sub
            'recupero il listino selezionato
            Dim intIDListinoSelez As Integer
            Dim intIDCodIvaAssoc, intIDMagAssoc As Integer
            ' The price list ID comes from the combo's bound value and is used both for the VAT
            ' lookup and by the price calculation.
            intIDListinoSelez = Convert.ToInt32(cmbListino.SelectedValue)

            intIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)

            'recupero il prezzo x l'ivato
            If VerificaLunghezzaNulla.Len2(txtDescrArticolo.Text) = Nothing Then
                intIDArt = 0
                txtIDArticolo.Text = intIDArt
            Else
                txtIDArticolo.Text = intIDArt
            End If

            'recupero se sull'anagrafica è selezionata l'opzione applica iva predefinita
            Dim bitAppIvaPred As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")

            ' If the customer record has its default-VAT flag set, the customer's VAT code wins.
            ' Otherwise the code is taken from the price list row for this article and may be
            ' replaced below by the one the price calculation returns.
            If bitAppIvaPred = True Then
                'recupero l'iva associata al cliente selezionato
                intIDCodIvaAssoc = SQL_IvaPredefinitaCliente(intIDCliente)
            Else
                'verifico se l'articolo è presente nel listino 
                intIDCodIvaAssoc = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDArt & "' AND IDListino ='" & intIDListinoSelez & "'", Nothing)
            End If

            Dim strsqlNew2 As String = " SELECT PrezzoFornitore, PrezzoFornitoreIvato, Sc1Forn, Sc2Forn, Sc3Forn  FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"

            ' CloseConnection ties the connection's lifetime to the reader, so closing the reader
            ' also closes the connection.
            Dim dr2 As SqlDataReader = cl._command_for_SqlDataReader(strsqlNew2).ExecuteReader(CommandBehavior.CloseConnection)

            ' The loop body is the whole price calculation. If the article has no row, both prices
            ' stay at the Decimal default of 0. If several rows came back, the last one would win.
            While dr2.Read
                Dim db As New ClassUltimoPrezzo

                'assegnazione valori a db
                db.IntTipoDocumento = intTipoDocumento
                ' Customer and supplier are both set from the same counterparty ID, so
                ' ClassUltimoPrezzo can use whichever one fits the document type.
                db.IntIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
                db.IntIDFornitore = Convert.ToInt32(txtIDAnagrafica.Text)
                db.IntIDArticolo = intIDArt
                db.BitIVAPredefinita = bitAppIvaPred
                db.IntIDCIva = intIDCodIvaAssoc
                db.IntIDListino = intIDListinoSelez

                ' ValorizzaPrezzi reads the supplier price and the three supplier discounts from
                ' the current reader row and fills ValprzUnit and ValprzUnitIvato.
                db.ValorizzaPrezzi(dr2)

                'assegno al prezzo il prezzo calcolato
                PrezzoUnit = db.ValprzUnit

                PrezzoUnitIvato = db.ValprzUnitIvato

                ' The VAT code returned by the calculation is used only when the customer default
                ' was not applied. The customer's own code is never overwritten.
                If bitAppIvaPred = False Then
                    intIDCodIvaAssoc = db.IntIDCIva
                End If
            End While
            dr2.Close()

            'assegno il magazzino dell'articolo
            intIDMagAssoc = cl._sqlScalar_int("SELECT IDMagazzinoAssociato FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)

            'select x vedere se l'articolo ha un magazzino associato
            If intIDMagAssoc <> 0 Then
                cmbMagazzino.SelectedValue = intIDMagAssoc
            Else
                'vado a prendere il magazzino predefinito
                Dim intIDmagPred As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                If intIDmagPred <> 0 Then
                    cmbMagazzino.SelectedValue = intIDmagPred
                Else
                    cmbMagazzino.SelectedValue = 1
                End If
            End If

            ' txtPrz4Dec keeps the full unformatted price, while the visible boxes are rounded to
            ' SQL_intNumDecPrz decimals. Example: 12.34567 shown with 2 decimals reads 12,35 or
            ' 12.35 depending on regional settings.
            txtPrz4Dec.Text = PrezzoUnit
            txtPrezzo.Text = FormatNumber(PrezzoUnit, SQL_intNumDecPrz)
            txtPrezzoIvato.Text = FormatNumber(PrezzoUnitIvato, SQL_intNumDecPrz)

            'Se si è in fase di Ordine fornitore devo riportare la Qtà minima di riordino x l'articolo
            If intTipoDocumento = 4 Then
                Dim StrQtaRiordino As Integer

                StrQtaRiordino = cl._sqlScalar_int("SELECT QtàRiordino FROM ARTICOLI WHERE IDArticolo = '" + CStr(intIDArt) + "' ", Nothing)

                ' A zero reorder quantity leaves the quantity the user already entered in place.
                If StrQtaRiordino <> 0 Then
                    txtQta.Text = StrQtaRiordino
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(txtNomInModifica)
    End Sub

    ''' <summary>
    ''' Backspace clears the whole customer, not one character: the name, the ID, the field and the
    ''' customer-dependent data via FiltraDatiCliente(0). Down arrow opens the search pre-filled
    ''' with the current text.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                ''se si preme il tasto indietro cancello il text e l'id
                txtNomInModifica.Text = Nothing
                txtIDAnagrafica.Text = Nothing
                intIDAnagrafica = 0
                FiltraDatiCliente(0)

            Case Keys.Down
                If VerificaLunghezzaNulla.Len2(txtNomInModifica.Text) = Nothing Then
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Every printable key except Space starts the customer search with that character as the first
    ''' search letter. Enter opens it empty. Backspace is left to the KeyDown handler.
    ''' </summary>
    Private Sub txtNomInModifica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                ApriDLgRicerca(Nothing)
            Else
                ApriDLgRicerca(e.KeyChar)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the customer pop-up only if it is not already open, so repeated keystrokes do not
    ''' stack dialogs. Before opening, the shared intElementoSel selection is reset to 0.
    ''' </summary>
    Public Sub ApriDLgRicerca(ByVal strCarattere As String)
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    ''' <summary>
    ''' The pop-up is shown non-modally, aligned to the name box and as wide as it, 300 pixels high.
    ''' The caret is placed after the seed text so further typing continues the search text.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim f As New dlgAnagrafica()

        f.txtCercaXRagSociale.Text = strCarattere
        f.txtCercaXRagSociale.SelectionStart = f.txtCercaXRagSociale.Text.Length
        'recupero le coordinate del controllo
        Dim coordX As String = Recuperacoordinate_Oggetto(txtNomInModifica, "X")
        Dim coordY As String = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")

        'recupro la larghezza del controllo
        Dim Largh As Integer = txtNomInModifica.Width

        f.ClientSize = New System.Drawing.Size(Largh, 300)
        f.Owner = Me
        f.Location = New Point(coordX, coordY)
        f.Visualizza(Me, intTipoDocumento, 1, "Rag Sociale")
        f.Show()

    End Sub

    Private Sub txtDescrArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.GotFocus
        YellowColor(txtDescrArticolo)
    End Sub

    Private Sub txtDescrArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.LostFocus
        WhiteColor(txtDescrArticolo)
    End Sub
    ''' <summary>
    ''' Focus goes back to the description box after opening, so keys can still be typed there while
    ''' the pop-up is open.
    ''' </summary>
    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        ApriDLgRicercaArticolo(Nothing)
        txtDescrArticolo.Focus()
    End Sub
    ''' <summary>
    ''' Same pattern as the customer pop-up, but the seed character is trimmed and the current
    ''' description is also passed as the starting filter.
    ''' </summary>
    Public Sub VisualizzaFormDlgArticoli(strCarattere As String)
        'recupero le coordinate del controllo
        Dim coordX As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "X")
        Dim coordY As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "Y")

        'recupro la larghezza del controllo
        Dim Largh As Integer = txtDescrArticolo.Width

        Dim f As New dlgArticoli
        f.Owner = Me
        f.Location = New Point(coordX, coordY)
        f.ClientSize = New System.Drawing.Size(Largh, 300)

        f.txtCercaXDescr.Text = Trim(strCarattere)
        f.txtCercaXDescr.SelectionStart = f.txtCercaXDescr.Text.Length

        f.Visualizza(Me, intTipoDocumento, 1, Trim(txtDescrArticolo.Text), "Descrizione")
        f.Show()
    End Sub
    ''' <summary>
    ''' Backspace clears the whole article and resets the price to zero and the quantity to 1. Tab
    ''' and Enter move to the next control. A letter, digit or space key opens the article search
    ''' seeded with that key.
    ''' </summary>
    Private Sub txtDescrArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrArticolo.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                ''se si preme il tasto indietro cancello il text e l'id  
                '28/10/2021 metto 2 volte il cancellamento x un problema che in determinati pc 
                'capita che cancella da remoto l'intIDArt e non cancella la textboxpren..
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing

                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing

                'cancello l'articolo in tutte le altre textbox 
                txtPrz4Dec.Text = 0

                txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)

                txtQta.Text = "1"

            Case Keys.Down
                If VerificaLunghezzaNulla.Len2(txtDescrArticolo.Text) = Nothing Then
                    ApriDLgRicercaArticolo(Nothing)
                Else
                    ApriDLgRicercaArticolo(txtDescrArticolo.Text)
                End If
            Case Keys.Tab
                '23-03-2022
                Me.SelectNextControl(sender, True, True, True, True)
                ' Returning here stops the Tab key from also reaching the Case Else search below.
                Return

            Case Keys.Enter
                '06/11/2021 aggiunto il controllo dell'ID articolo se l'utente ha cancellato la descrizione
                If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = Nothing Or
                    txtIDArticolo.Text = "0" Then
                    ApriDLgRicercaArticolo(Nothing)
                Else
                    ''posiziono il focus sulla quatità
                    txtFocusSu.Text = "txtDescrArticolo"
                    Me.SelectNextControl(sender, True, True, True, True) '23-03-2022 
                End If
            Case Else
                ' Numeric keypad key codes 96–105 are shifted down by 48 to the matching digit
                ' character. Letter, digit and space key codes are converted directly, so letter keys
                ' seed the search with their uppercase letter; other keys do not open the search.
                If e.KeyCode >= 96 AndAlso e.KeyCode <= 105 Then
                    ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode - 48)) ' Calcola il codice del carattere numerico
                ElseIf (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse e.KeyCode = Keys.Space Then
                    ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode))
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Guards against a second article pop-up and clears intElementoSel before showing a new one.
    ''' </summary>
    Public Sub ApriDLgRicercaArticolo(ByVal strCarattere As String)
        If VerificaFormAperto("dlgArticoli") = False Then
            intElementoSel = 0
            VisualizzaFormDlgArticoli(strCarattere)
        End If
    End Sub
    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown

        Dim intRow As Integer
        intRow = dgDettagli.RowCount

    End Sub
    ''' <summary>
    ''' Right-click handler: selects the clicked cell and opens the detail menu. Its first item
    ''' becomes a heading naming the row's article type, and the stock and open-article items are
    ''' enabled or disabled to match that row.
    ''' </summary>
    Private Sub dgDettagli_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDettagli.MouseClick
        '21/01/2024
        ' Se è stato premuto il tasto destro del mouse, lo gestisco con questa procedura
        If e.Button = MouseButtons.Right Then

            ' Elimino le selezioni di massa
            sender.ClearSelection()
            ' A click outside any cell returns -1 for row or column, and then no menu is shown.
            Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            ' Se il cursore è situato su una cella quindi la riga è selezionata...
            If hti.ColumnIndex <> -1 And hti.RowIndex <> -1 Then
                ' Seleziono l'intera riga
                sender.Item(hti.ColumnIndex, hti.RowIndex).Selected = True

                'recupero l'articolo
                Dim IDarticolo As Integer = dgDettagli.Item("IDarticolo", hti.RowIndex).Value

                'recupero la descrizione dell'articolo
                Dim strDescArt As String = dgDettagli.Item("Descrizione", hti.RowIndex).Value

                ' The type is read by column index rather than by name. Any value outside 0–5
                ' falls into the note/service heading below.
                Dim ID_TipologiaSel As Integer = dgDettagli.Item(ncol_IDTipologiaArt, hti.RowIndex).Value

                MenuDettagli.Show(MousePosition.X, MousePosition.Y)

                '20/11/2023 imposto il testo della descrizione del menu in base alla tipologia dell'articolo
                Dim strTestoMenu As String
                Select Case ID_TipologiaSel
                    Case 0
                        strTestoMenu = "Articolo con Magazzino"
                    Case 1
                        strTestoMenu = "Articolo Assemblato"
                    Case 2
                        strTestoMenu = "Articolo Con Lotti/Scadenze"
                    Case 3
                        strTestoMenu = "Articolo con Numero Seriale"
                    Case 4
                        strTestoMenu = "Articolo Taglie e Colori"
                    Case 5
                        strTestoMenu = "Articolo/Servizio Senza Magazzino"
                    Case Else
                        strTestoMenu = "Nota/Servizio"
                End Select
                MenuDettagli.Items(0).Text = strTestoMenu

                'disabilito la gestione x magazzino se è scelta la voce vuota
                If IDarticolo = 0 Then
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = False
                    MenuDettagli.Items("MnuApriArticolo").Enabled = False
                Else
                    MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = True
                    MenuDettagli.Items("MnuApriArticolo").Enabled = True

                    'ripristino la gestione con magazzino
                    If ID_TipologiaSel = 2 Or ID_TipologiaSel = 3 Then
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
    ''' Works on the row of the current cell, which the right-click handler set. Article IDs 0 and
    ''' 99 are both ignored.
    ''' </summary>
    Private Sub MnuGiascenzaPerMagazzino_Click(sender As Object, e As EventArgs) Handles MnuGiascenzaPerMagazzino.Click
        Dim intRow As Integer = dgDettagli.CurrentCell.RowIndex

        Dim IDarticolo As Integer = dgDettagli.Item(nCol_IDarticolo, intRow).Value

        If IDarticolo = 0 Or IDarticolo = 99 Then
            Exit Sub
        Else
            visInfoDettArticolo(IDarticolo)
        End If
    End Sub
    ''' <summary>
    ''' Opens the article form modally in document-edit mode for the row's article, after checking
    ''' that the article still exists and that the user holds privilege 3.
    ''' </summary>
    Private Sub MnuApriArticolo_Click(sender As Object, e As EventArgs) Handles MnuApriArticolo.Click
        Dim intRow As Integer = dgDettagli.CurrentCell.RowIndex

        Dim IDarticolo As Integer = dgDettagli.Item(nCol_IDarticolo, intRow).Value

        If IDarticolo = 0 Then
            Exit Sub
        Else

            Dim intRigaSel = dgDettagli.CurrentRow.Index
            'verifico se l'articolo è ancora presente
            Dim intCont As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = '" & IDarticolo & "'", Nothing)
            If intCont > 0 Then
                Dim n As New Form_Articoli
                If verificaPrivilegi(3, intIDUtenteConnesso) = False Then
                    Exit Sub
                End If
                n.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                n.Owner = Me
                ' The filter flag is off while the combo boxes are filled and on again before the
                ' warehouse setup and the article filter run.
                n.AttivaFiltroInCmb = 0
                n.PopolaComboBox()

                n.AttivaFiltroInCmb = 1
                n.ImpostazioniInizialiMagazzino(IDarticolo)

                n.FIltraArticolo(IDarticolo)
                n.MOdalitaMOdificaInDocumento()
                n.ShowDialog()
                bitmodificaInRiga = False
            Else
                MessageBoxAutoClose.Show("L'articolo non è più disponibile.", "attenzione")
                Exit Sub
            End If

            'questo date per forzare il refresh del datagridrow 
            dgDettagli.Rows(0).Selected = False
            dgDettagli.Rows(intRigaSel).Selected = True
        End If
    End Sub

    Private Sub MnuSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaSu.Click
        SpostaRigaSù()
    End Sub

    Private Sub MnuSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaGiù.Click
        SpostaRigaGiù()
    End Sub
    ''' <summary>
    ''' Moves the current row up one place by removing it and inserting the same row object at the
    ''' index above. Example: the row at index 3 ends up at 2. The top row, or an empty grid, is
    ''' left unchanged.
    ''' </summary>
    Public Sub SpostaRigaSù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim rowIndex As Integer = dgDettagli.CurrentCell.RowIndex

        If rowIndex > 0 Then
            ' Full-row selection is switched on only while the row moves so the whole row is
            ' highlighted, then restored to row-header selection.
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'permette di evidenziare tutta riga

            ' Ottieni la riga corrente che stai spostando verso l'alto
            Dim currentRow As DataGridViewRow = dgDettagli.Rows(rowIndex)

            ' Rimuovi la riga corrente
            dgDettagli.Rows.Remove(currentRow)
            ' Inserisci la riga corrente sopra la riga precedente
            dgDettagli.Rows.Insert((rowIndex - 1), currentRow)

            'ripristino la selezione della riga dopo lo spostamento
            dgDettagli.Rows(rowIndex - 1).Selected = True

            'rendi visibile l'intera riga
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, rowIndex - 1).Selected = True

            'prima di uscire devo recuperare l'indice corretto
            rowIndex -= 1

            dgDettagli.Refresh()
            'gestione x vedere tutta la riga colorata
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of SpostaRigaSù: moves the current row one place down. The last row does not move.
    ''' </summary>
    Public Sub SpostaRigaGiù()
        If dgDettagli.Rows.Count = 0 Then Exit Sub

        Dim rowIndex As Integer = dgDettagli.CurrentCell.RowIndex

        ' Count - 1 is the last index, so only rows above it can move down. Example: with 5 rows,
        ' index 4 stays where it is.
        If rowIndex < dgDettagli.Rows.Count - 1 Then
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'permette di evidenziare tutta riga

            ' Ottieni la riga corrente che stai spostando verso il basso
            Dim currentRow As DataGridViewRow = dgDettagli.Rows(rowIndex)

            ' Rimuovi la riga corrente
            dgDettagli.Rows.Remove(currentRow)

            ' Inserisci la riga corrente sotto la riga successiva
            dgDettagli.Rows.Insert((rowIndex + 1), currentRow)

            'ripristino la selezione della riga dopo lo spostamento
            dgDettagli.Rows(rowIndex + 1).Selected = True

            'rendi visibile l'intera riga
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, rowIndex + 1).Selected = True

            'prima di uscire devo recuperare l'indice corretto
            rowIndex += 1

            dgDettagli.Refresh()
            'gestione x vedere tutta la riga colorata
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' cmbNr2 is a text box used as the numbering-series picker. Backspace clears it, and Down
    ''' arrow opens the series search with the current text.
    ''' </summary>
    Private Sub cmbNr2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNr2.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                ''se si preme il tasto indietro cancello il text e l'id
                cmbNr2.Text = Nothing

            Case Keys.Down
                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = Nothing Then
                    ApriDLgNumerazione(Nothing)
                Else
                    ApriDLgNumerazione((cmbNr2.Text))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same key rule as the customer box: printable keys other than Space open the numbering search
    ''' seeded with that character, and Enter opens it empty.
    ''' </summary>
    Private Sub cmbNr2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNr2.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                ApriDLgNumerazione(Nothing)
            Else
                ApriDLgNumerazione(e.KeyChar)
            End If
        End If
    End Sub

    Private Sub cmbNr2_GotFocus(sender As Object, e As EventArgs) Handles cmbNr2.GotFocus
        YellowColor(cmbNr2)

    End Sub
    Private Sub cmbNr2_LostFocus(sender As Object, e As EventArgs) Handles cmbNr2.LostFocus

        WhiteColor(cmbNr2)

    End Sub

    ''' <summary>
    ''' Only one numbering pop-up at a time. intElementoSel is reset to 0 first, as for the other
    ''' pop-ups.
    ''' </summary>
    Public Sub ApriDLgNumerazione(ByVal strCarattere As String)
        If VerificaFormAperto("dlgNumerazione") = False Then
            intElementoSel = 0
            VisualizzaFormDlgNumerazione(strCarattere)
        End If
    End Sub

    Private Sub btnApriDlgNumSec_Click(sender As Object, e As EventArgs) Handles btnApriDlgNumSec.Click
        ApriDLgNumerazione(Nothing)
    End Sub


    ''' <summary>
    ''' Shown non-modally under cmbNr2, as wide as it and 300 pixels high, with a grey background.
    ''' It receives this form and the document type so it can list the matching series.
    ''' </summary>
    Public Sub VisualizzaFormDlgNumerazione(strCarattere As String)
        Dim f As New dlgNumerazione()

        f.txtCercaXDescr.Text = strCarattere

        f.txtCercaXDescr.SelectionStart = f.txtCercaXDescr.Text.Length

        'recupero le coordinate del controllo
        Dim coordX As String = Recuperacoordinate_Oggetto(cmbNr2, "X")
        Dim coordY As String = Recuperacoordinate_Oggetto(cmbNr2, "Y")


        'recupro la larghezza del controllo
        Dim Largh As Integer = cmbNr2.Width

        f.ClientSize = New System.Drawing.Size(Largh, 300)
        f.Owner = Me
        f.Location = New Point(coordX, coordY)
        f.BackColor = Color.LightGray
        f.Visualizza(Me, intTipoDocumento)
        f.Show()
    End Sub

End Class
