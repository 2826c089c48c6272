Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Carico
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Accepts only digits, commas, backspace (8) and code 24, and turns '.' into ','. Every
    ''' rejected key becomes character code 0 instead of the typed one. For example, typing 1 2 . 5
    ''' leaves "12,5" in the box, while a comma typed into an empty box is dropped.
    ''' </summary>
    Private Sub txtScForn1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScForn1.KeyPress
        Dim lKey As Short = Asc(e.KeyChar)

        ' Codes below 48 (the digit 0) are rejected unless they are one of the allowed exceptions;
        ' codes above 57 (the digit 9) are rejected in the Else branch.
        If lKey < 48 And lKey <> 24 And lKey <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            lKey = 0
        Else
            If lKey > 57 Then
                'caratteri maggiori di 9 scartati
                lKey = 0
            End If
        End If
        'caratteri "." = ","
        If e.KeyChar = "." Then
            ' 44 is the comma, so the decimal point and the comma both end up as one separator.
            lKey = 44
        End If

        '*****
        'scarto il caso in cui passi per prima cosa la virgola
        If txtScForn1.TextLength = 0 And lKey = 44 Then
            ' A leading comma is refused, so the value always starts with a digit.
            lKey = 0
        End If
        '*****

        '*****
        'Scarto il caso in cui venga digitata più di una volta la virgola
        If lKey = 44 And txtScForn1.Text.IndexOf(",") >= 0 Then
            ' Any existing separator, wherever it sits, drops a second comma: typing "1,2," keeps
            ' "1,2".
            lKey = 0
        End If
        '*****

        e.KeyChar = Chr(lKey)
    End Sub

    ''' <summary>
    ''' Same key rule as txtScForn1, applied to the second supplier discount.
    ''' </summary>
    Private Sub txtScForn2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScForn2.KeyPress
        Dim lKey As Short = Asc(e.KeyChar)

        If lKey < 48 And lKey <> 24 And lKey <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            lKey = 0
        Else
            If lKey > 57 Then
                'caratteri maggiori di 9 scartati
                lKey = 0
            End If
        End If
        'caratteri "." = ","
        If e.KeyChar = "." Then
            lKey = 44
        End If

        '*****
        'scarto il caso in cui passi per prima cosa la virgola
        If txtScForn2.TextLength = 0 And lKey = 44 Then
            lKey = 0
        End If
        '*****

        '*****
        'Scarto il caso in cui venga digitata più di una volta la virgola
        If lKey = 44 And txtScForn2.Text.IndexOf(",") >= 0 Then
            lKey = 0
        End If
        '*****

        e.KeyChar = Chr(lKey)
    End Sub

    ''' <summary>
    ''' Same key rule as txtScForn1, applied to the third supplier discount.
    ''' </summary>
    Private Sub txtScForn3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScForn3.KeyPress
        Dim lKey As Short = Asc(e.KeyChar)

        If lKey < 48 And lKey <> 24 And lKey <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            lKey = 0
        Else
            If lKey > 57 Then
                'caratteri maggiori di 9 scartati
                lKey = 0
            End If
        End If
        'caratteri "." = ","
        If e.KeyChar = "." Then
            lKey = 44
        End If

        '*****
        'scarto il caso in cui passi per prima cosa la virgola
        If txtScForn3.TextLength = 0 And lKey = 44 Then
            lKey = 0
        End If
        '*****

        '*****
        'Scarto il caso in cui venga digitata più di una volta la virgola
        If lKey = 44 And txtScForn3.Text.IndexOf(",") >= 0 Then
            lKey = 0
        End If
        '*****

        e.KeyChar = Chr(lKey)
    End Sub

    ''' <summary>
    ''' Builds the discounted purchase price from the 4-decimal list price and the three discounts.
    ''' It shows that price with 4 decimals and with SQL_intNumDecPrz decimals. It then adds VAT for
    ''' the selected code and finally recomputes the 4-decimal net figure by removing VAT from the
    ''' displayed VAT-inclusive price.
    ''' </summary>
    Private Sub btnCalcPrzScontato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcPrzScontato.Click
        'questa variabile contine l'ID codice iva
        Dim intCodIVA As Integer

        ' When nothing is selected, SelectedValue is Nothing and Convert.ToInt32 returns 0, so the
        ' VAT helpers then receive code 0.
        intCodIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)

        Dim cPrzLPrezzoScontato As Decimal
        Dim PrzListinoCostruttore As Decimal
        Dim cPercSconto1 As Decimal
        Dim cPercSconto2 As Decimal
        Dim cPercSconto3 As Decimal

        ' Blank boxes count as zero here and for each discount below, so a missing discount simply
        ' does not reduce the price.
        If Len2(Me.txtPrzListinoCostrutt4Dec.Text) = 0 Then
            PrzListinoCostruttore = Decimal.Zero
        Else
            PrzListinoCostruttore = CDec(Me.txtPrzListinoCostrutt4Dec.Text)
        End If

        If Len2(Me.txtScForn1.Text) = 0 Then
            cPercSconto1 = Decimal.Zero
        Else
            cPercSconto1 = CDec(Me.txtScForn1.Text)
        End If

        If Len2(Me.txtScForn2.Text) = 0 Then
            cPercSconto2 = Decimal.Zero
        Else
            cPercSconto2 = CDec(Me.txtScForn2.Text)
        End If

        If Len2(Me.txtScForn3.Text) = 0 Then
            cPercSconto3 = Decimal.Zero
        Else
            cPercSconto3 = CDec(Me.txtScForn3.Text)
        End If

        cPrzLPrezzoScontato = CalcPrzScontato(PrzListinoCostruttore, cPercSconto1, cPercSconto2, cPercSconto3)

        ' Two displays of the same result. For instance, 12.34567 shows as 12.3457 here and, if
        ' SQL_intNumDecPrz were 2, as 12.35 in txtPrzAcqSc.
        Me.txtPrzSc4Dec.Text = FormatNumber(cPrzLPrezzoScontato, 4)
        Me.txtPrzAcqSc.Text = FormatNumber(cPrzLPrezzoScontato, SQL_intNumDecPrz)
        Dim strPrzAcqSc As Decimal

        ' Reads back the rounded value just written, so strPrzAcqSc carries only SQL_intNumDecPrz
        ' decimals.
        If Len2(Me.txtPrzAcqSc.Text) = 0 Then
            strPrzAcqSc = Decimal.Zero
        Else
            strPrzAcqSc = CDec(Me.txtPrzAcqSc.Text)
        End If

        ' txtPrzSc4Dec has just been filled by FormatNumber, so the VAT-inclusive price is
        ' computed from the 4-decimal net figure rather than the rounded one.
        If Len2(Me.txtPrzSc4Dec.Text) = 0 Then
            Me.txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(strPrzAcqSc, intCodIVA), SQL_intNumDecPrz)
        Else
            Me.txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(CDec(Me.txtPrzSc4Dec.Text), intCodIVA), SQL_intNumDecPrz)
        End If

        Me.txtPrzAcqSc.Text = FormatNumber(strPrzAcqSc, SQL_intNumDecPrz)
        ' The 4-decimal net is overwritten with the value obtained by removing VAT from the
        ' rounded VAT-inclusive text. This keeps the net and gross boxes consistent with each
        ' other, at the cost of the original 4-decimal result.
        Me.txtPrzSc4Dec.Text = FormatNumber(scorporoIVA(CDec(Me.txtPrzAcqScIvato.Text), intCodIVA), 4)

    End Sub

    ''' <summary>
    ''' Back-calculates the first discount from list price and purchase price: (list − purchase) ×
    ''' 100 / list. Discounts 2 and 3 are not part of the formula; if set, they are cleared after confirmation.
    ''' </summary>
    Private Sub btnCalcPercSconto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcPercSconto.Click
        ' The text must parse as a decimal; PulisciCampi keeps this box formatted as zero, so it
        ' is normally never blank.
        Dim strPrzListCostr As Decimal = Convert.ToDecimal(Me.txtPrzListinoCostr.Text)

        ' The zero test also keeps the divisions further down from dividing by zero.
        If strPrzListCostr = Decimal.Zero Then
            Dim strMsg As String = "Prezzo costruttore non inserito!"
            MessageBox.Show(strMsg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strPrzAcq As Decimal

        ' A blank purchase price is taken as zero and passes on, which yields 100%. For example,
        ' list 50 with no purchase price gives (50 − 0) × 100 / 50 = 100.
        If Len2(Me.txtPrzAcqSc.Text) = 0 Then
            strPrzAcq = Decimal.Zero
        Else
            strPrzAcq = Convert.ToDecimal(Me.txtPrzAcqSc.Text)
            If strPrzAcq = Decimal.Zero Then
                Dim strMsg As String = "Prezzo Acquisto non inserito!"
                MessageBox.Show(strMsg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        Dim strScF1 As Decimal
        Dim strScF2 As Decimal
        Dim strScF3 As Decimal

        ' Only discounts 2 and 3 are inspected, because discount 1 is the field about to be
        ' overwritten.
        If Len2(Me.txtScForn2.Text) = 0 Then
            strScF2 = Decimal.Zero
        Else
            strScF2 = CDec(Me.txtScForn2.Text)
        End If

        If Len2(Me.txtScForn3.Text) = 0 Then
            strScF3 = Decimal.Zero
        Else
            strScF3 = CDec(Me.txtScForn3.Text)
        End If
        'controllo se sono stati inseriti altri sconti
        If strScF2 <> Decimal.Zero Or strScF3 <> Decimal.Zero Then

            Dim strMsgAvvisa As String
            strMsgAvvisa = "La percentuale di sconto verrà calcolata solo sul primo, " & vbCrLf & _
                  "gli sconti successivi verranno azzerati" & vbCrLf & vbCrLf & _
                  "Proseguire?"

            Dim intRisposta As Integer = MessageBox.Show(strMsgAvvisa, "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            ' 6 is the value of DialogResult.Yes; answering No leaves every field as it was.
            If intRisposta = 6 Then
                ' Example: list 120 and purchase 90 give (120 − 90) × 100 / 120 = 25, shown as 25
                ' with two decimals.
                strScF1 = ((strPrzListCostr - strPrzAcq) * 100) / strPrzListCostr
                Me.txtScForn1.Text = FormatNumber(strScF1, 2)
                Me.txtScForn2.Text = Nothing
                Me.txtScForn3.Text = Nothing

            End If
        Else
            strScF1 = ((strPrzListCostr - strPrzAcq) * 100) / strPrzListCostr
            Me.txtScForn1.Text = FormatNumber(strScF1, 2)
        End If
    End Sub

    ''' <summary>
    ''' Highlights the barcode box while it has focus; LostFocus below restores the normal colour.
    ''' </summary>
    Private Sub txtCodBarre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodBarre.GotFocus
        Call YellowColor(txtCodBarre)
    End Sub

    Private Sub txtCodBarre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodBarre.LostFocus
        Call WhiteColor(txtCodBarre)
    End Sub

    ''' <summary>
    ''' Runs a barcode lookup on every key pressed while the box holds text, and hands the resulting
    ''' DataSet to SelezionaArticolo. Any exception from the lookup or the selection is caught and
    ''' discarded, so typing simply continues.
    ''' </summary>
    Private Sub txtCodBarre_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodBarre.KeyDown

        Try

            If Len2(txtCodBarre.Text) = 0 Then
                Exit Sub
            End If

            Dim strCodBarre As String = Trim(txtCodBarre.Text)

            ' The fragment begins with AND, so it can only extend a WHERE clause that already has
            ' a condition. Single quotes are doubled so a barcode containing an apostrophe stays
            ' inside the SQL string literal.
            Dim condizione As String = "AND Barcode = '" & strCodBarre.Replace("'", "''") & "' "

            Dim ds As DataSet = SQL_DSArticoli(condizione)

            SelezionaArticolo(ds)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the screen to its empty state. It disables the lot/serial and date inputs, sets the
    ''' quantity to 1, sets every price box to zero in its own decimal format and blanks discounts,
    ''' history totals, supplier and article. Both the New button and Backspace in the article box
    ''' rely on it.
    ''' </summary>
    Sub PulisciCampi()

        intIDArticolo = 0
        txtLottoSeriale.Enabled = False
        btnApriElencoSerialiLotti.Enabled = False
        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataProdLotto.Enabled = False
        dteDataProd.Enabled = False

        'pulisce i campi
        txtCodArticolo.Text = Nothing
        ' Quantity defaults to 1 rather than blank.
        txtQtà.Text = "1"
        txtPrzListinoCostr.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzListinoCostruttoreIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzListinoCostrutt4Dec.Text = FormatNumber(0, 4)
        ' Discounts are left blank rather than zero; the calculations above treat blank as zero
        ' anyway.
        txtScForn1.Text = Nothing
        txtScForn2.Text = Nothing
        txtScForn3.Text = Nothing

        txtPrzAcqSc.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzAcqScIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzSc4Dec.Text = FormatNumber(0, 4)
        txtDataPrimoCarico.Text = Nothing
        txtDataUltimoCarico.Text = Nothing
        txtTotQtàCaricata.Text = Nothing
        txtCostoMedio.Text = Nothing
        txtCostoUltimo.Text = Nothing
        txtDataUltimoScarico.Text = Nothing
        txtTotQtàScaricata.Text = Nothing
        txtQtàDisponibile.Text = Nothing
        txtIDFornitore.Text = Nothing
        txtFornitore.Text = Nothing
        txtDescrArticolo.Text = Nothing
        txtIDArticolo.Text = Nothing
        txtLottoSeriale.Text = Nothing
        txtDataScadenza.Clear()
        txtDataProdLotto.Clear()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Call PulisciCampi()
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApriDlgAnagrafica.Click
        Call ApriDLgRicerca()
    End Sub

    ''' <summary>
    ''' Opens the supplier list only if it is not already open, so repeated keystrokes do not stack
    ''' dialogs. intElementoSel is cleared first, so a stale selection cannot be read later.
    ''' </summary>
    Sub ApriDLgRicerca(Optional ByVal strCarattere As String = Nothing)
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            Call VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a supplier from a list, then reads intElementoSel to decide the outcome.
    ''' A value of 0 means nothing was chosen and the typed name is kept, trimmed, or blanked if
    ''' empty. Any other value becomes the supplier ID, and the name is reloaded from ANAGRAFICA.
    ''' Errors are caught and ignored.
    ''' </summary>
    Private Sub btnFornitore_Click(sender As Object, e As EventArgs) Handles btnFornitore.Click
        Try

            intElementoSel = 0
            Call visElencoNominativiPerDoc(Me, 0, 2)

            Dim strNominativo As String = Trim(txtFornitore.Text)

            If intElementoSel = 0 Or intElementoSel = vbEmpty Then
                If Len2(strNominativo) = 0 Then
                    txtFornitore.Text = Nothing
                Else
                    txtFornitore.Text = strNominativo
                End If
                Exit Sub
            Else
                ' intElementoSel is numeric, so the concatenated text is just the ID's digits.
                strNominativo = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = " & intElementoSel)
                txtIDFornitore.Text = intElementoSel
                txtFornitore.Text = Trim(strNominativo)
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        Call VisualizzaFormDlgArticoli()
        ' Focus goes back to the description box once the dialog is shown.
        txtDescrArticolo.Focus()
    End Sub

    ''' <summary>
    ''' The lookup dialogs are placed at screen coordinates taken from this form's text boxes when
    ''' they open, so moving the form closes them rather than leaving them detached. Only one is
    ''' closed per move: dlgArticoli is checked only when dlgAnagrafica is not open.
    ''' </summary>
    Private Sub Carico_Move(sender As Object, e As System.EventArgs) Handles Me.Move

        If VerificaFormAperto("dlgAnagrafica") = True Then
            Call ChiusuraForm_PerNome("dlgAnagrafica")
        Else
            If VerificaFormAperto("dlgArticoli") = True Then
                Call ChiusuraForm_PerNome("dlgArticoli")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Backspace wipes the article and the whole screen. A letter, digit or space key opens the
    ''' article list seeded with that key's character, unless the list is already open.
    ''' </summary>
    Private Sub txtDescrArticolo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescrArticolo.KeyDown

        Select Case e.KeyCode
            Case Keys.Back
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = 0
                Call PulisciCampi()
                Exit Sub

            Case Keys.NumPad0 To Keys.NumPad9
                ' Number-pad key codes sit 0x30 above the digit characters: NumPad7 is 103, and
                ' 103 − 48 = 55, the character '7'.
                If VerificaFormAperto("dlgArticoli") = False Then
                    Call VisualizzaFormDlgArticoli(Convert.ToChar(e.KeyCode - &H30))
                End If

            Case Keys.Space, Keys.D0 To Keys.D9, Keys.A To Keys.Z
                ' The key code itself is used as the character, so the A key (65) seeds the search
                ' with an upper-case 'A'.
                If VerificaFormAperto("dlgArticoli") = False Then
                    Call VisualizzaFormDlgArticoli(Convert.ToChar(e.KeyCode))
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Opens the article list just under the description box's position, as wide as that box and
    ''' 300 pixels tall. The search text is pre-filled with the seed character and the caret is
    ''' placed after it, so further typing continues the search.
    ''' </summary>
    Sub VisualizzaFormDlgArticoli(Optional ByVal strCarattere As String = Nothing)
        Dim strX As String = Recuperacoordinate_Oggetto(Me.txtDescrArticolo, "X")
        Dim strY As String = Recuperacoordinate_Oggetto(Me.txtDescrArticolo, "Y")
        Dim intLarghezzaCombo As Integer

        intLarghezzaCombo = txtDescrArticolo.Width

        'definisco la variabile di apertura del form degli Articoli
        Dim FrmElencoArticoli As New dlgArticoli
        FrmElencoArticoli.Owner = Me

        ' The coordinates come back as strings and are converted to integers implicitly when
        ' building the Point.
        FrmElencoArticoli.Location = New System.Drawing.Point(strX, strY)
        FrmElencoArticoli.ClientSize = New System.Drawing.Size(intLarghezzaCombo, 300)

        FrmElencoArticoli.txtCercaXDescr.Text = strCarattere
        FrmElencoArticoli.txtCercaXDescr.SelectionStart = FrmElencoArticoli.txtCercaXDescr.Text.Length
        FrmElencoArticoli.Visualizza(Me, 0, 1, "", "Descrizione")
        FrmElencoArticoli.Show()
    End Sub

    ''' <summary>
    ''' Same placement scheme as the article list, anchored to the supplier box and seeded into the
    ''' company-name search field.
    ''' </summary>
    Sub VisualizzaFormDlgAnagrafica(Optional ByVal strCarattere As String = Nothing)
        Dim strX As String = Recuperacoordinate_Oggetto(Me.txtFornitore, "X")
        Dim strY As String = Recuperacoordinate_Oggetto(Me.txtFornitore, "Y")
        Dim intLarghezzaCombo As Integer

        intLarghezzaCombo = txtFornitore.Width


        'definisco la variabile di apertura del form dei Nominativi
        Dim FrmElencoAnagrafica As New dlgAnagrafica
        ' Always 0 when passed to Visualize below.
        Dim vstrCondizioni As Integer

        vstrCondizioni = 0
        FrmElencoAnagrafica.Owner = Me
        FrmElencoAnagrafica.Location = New System.Drawing.Point(strX, strY)
        FrmElencoAnagrafica.ClientSize = New System.Drawing.Size(intLarghezzaCombo, 300)
        FrmElencoAnagrafica.txtCercaXRagSociale.Text = strCarattere
        FrmElencoAnagrafica.txtCercaXRagSociale.SelectionStart = FrmElencoAnagrafica.txtCercaXRagSociale.Text.Length
        FrmElencoAnagrafica.Visualizza(Me, vstrCondizioni, 2, "Rag Sociale")
        FrmElencoAnagrafica.Show()
    End Sub
    ''' <summary>
    ''' Down opens the supplier list; with an empty box it opens unfiltered. Backspace clears the
    ''' name and sets the ID box to "0". Any other key opens the list seeded with that key. Nothing
    ''' happens if the list is already open.
    ''' </summary>
    Private Sub txtFornitore_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFornitore.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                If Len2(txtFornitore.Text) = 0 Then
                    Call ApriDLgRicerca()
                Else
                    Call ApriDLgRicerca(txtFornitore.Text)
                End If
            Case Keys.Back
                txtFornitore.Text = Nothing
                txtIDFornitore.Text = 0
                Exit Sub
            Case Else
                Call ApriDLgRicerca(Convert.ToChar(e.KeyCode))
        End Select
    End Sub

    ''' <summary>
    ''' A CheckBox raises Click after toggling, so Checked already holds the new state. That state
    ''' is passed along with the checkbox name and form name to _Agg_StatoCheckBox.
    ''' </summary>
    Private Sub opzAggiornaPrezzo_Click(sender As Object, e As EventArgs) Handles opzAggiornaPrezzo.Click

        Dim blnAggPrzCarico As Boolean

        If opzAggiornaPrezzo.Checked = True Then
            blnAggPrzCarico = True
        Else
            blnAggPrzCarico = False
        End If

        Call _Agg_StatoCheckBox("opzAggiornaPrezzo", Me.Name, blnAggPrzCarico)

    End Sub

End Class
