Imports System.Data.SqlClient
Imports Saraff.Twain
Imports System.Drawing

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the VAT combo handlers: while it is 0 both cmbCodiceIVA_SelectedIndexChanged and
    ''' cmbCodiceIVA_TextChanged return at once, so setting it to any other value is what lets VAT
    ''' code changes recompute the prices with VAT.
    ''' </summary>
    Public AttivaFiltroInCmb As Integer

#Region "GESTIONE DEL PREZZO COSTRUTTORE AL PUBBLICO E IVA"

    ''' <summary>
    ''' Fills three price/supplier label pairs (last cost, highest cost, lowest cost) for the
    ''' article, then always refreshes the cost trend through VisualizzaAndamentoCostoArt, whether
    ''' or not any cost exists.
    ''' </summary>
    Sub InfoCostiArticoloMaxEMIn(ByVal int_IDArticolo As Integer)
        Dim strFiltro As String
        Dim strFiltroPiùAlto As String
        Dim strFiltroPiùBasso As String
        Dim objDSCalcolaCostoUltimo As DataSet
        Dim objDSCalcoloPrezzoPiùAlto As DataSet
        Dim objDSCalcoloPrezzoPiùBasso As DataSet
        Dim strOrderCostoUltimo As String
        Dim strOrderPrezzoPiùAlto As String
        Dim strOrderPrezzoPiùBasso As String

        'verifichiamo che ci sia almeno un costo dell'articolo in questione: se non 
        'c'è tanto vale inserire tutti parametri a zero.
        Dim paramNumRecord As Integer
        ' Counts every cost movement of the article, including rows with IDAnagrafica 0; the
        ' filter is a fragment that begins with AND.
        paramNumRecord = SQL_ContaRecord_MovimentazioneArticoli(" AND IDArticolo = '" & int_IDArticolo & "'" & " AND TipologiaConto = 'Costo'")

        ' With no cost movement at all, the three prices show zero with the configured decimals
        ' and the supplier labels are emptied, so no figures from an article shown earlier remain
        ' on screen.
        If paramNumRecord = 0 Then
            lblCostoUltimo.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
            lblInfoUPrezzo.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
            lblInfoUPrezzoF.Text = Nothing
            lblInfoPrezzoPiùBasso.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
            lblInfoPrezzoPiùBassoF.Text = Nothing
            lblInfoPrezzoPiùAlto.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
            lblInfoPrezzoPiùAltoF.Text = Nothing
        Else
            ' Unlike the count above, this query skips rows with IDAnagrafica 0; if every cost row
            ' has IDAnagrafica 0, the count is nonzero but the loops below see no rows and the
            ' labels keep their previous text.
            strFiltro = " AND IDArticolo = '" & int_IDArticolo & "' AND IDAnagrafica <> 0" & " And TipologiaConto = 'Costo'"
            ' Newest operation date first, with IDMovArticoli breaking ties between movements on
            ' the same date.
            strOrderCostoUltimo = " ORDER BY DataOperazione DESC, IDMovArticoli DESC "
            objDSCalcolaCostoUltimo = ModSQL_MOvimentazione.SQL_DS_CostiFornitore(strFiltro, strOrderCostoUltimo)
            For i As Integer = 0 To objDSCalcolaCostoUltimo.Tables(0).Rows.Count - 1
                ' A DBNull discounted price is shown as zero instead of being passed to
                ' FormatNumber.
                If objDSCalcolaCostoUltimo.Tables(0).Rows(i).Item("PrzAcqScontato") Is System.DBNull.Value Then
                    lblInfoUPrezzo.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz())
                Else
                    lblInfoUPrezzo.Text = FormatNumber(objDSCalcolaCostoUltimo.Tables(0).Rows(i).Item("PrzAcqScontato"),
                                                               ModSQL_TabParametri.SQL_intNumDecPrz())
                End If
                ' A missing supplier name becomes an empty label so that supplier text from
                ' another row does not remain.
                If objDSCalcolaCostoUltimo.Tables(0).Rows(i).Item("RagSociale_DescNominativo") Is System.DBNull.Value Then
                    lblInfoUPrezzoF.Text = ""
                Else
                    lblInfoUPrezzoF.Text = objDSCalcolaCostoUltimo.Tables(0).Rows(i).Item("RagSociale_DescNominativo")
                End If
                Exit For
            Next

            ' The aggregate MAX in ORDER BY means the rows come back grouped; the grouping uses
            ' PrezzoUnitario, while the label shows PrzAcqScontato.
            strOrderPrezzoPiùAlto = " ORDER BY MAX(PrezzoUnitario) DESC"
            strFiltroPiùAlto = " AND IDArticolo = '" & int_IDArticolo & "' AND IDAnagrafica <> 0" & " And TipologiaConto = 'Costo'"
            objDSCalcoloPrezzoPiùAlto = ModSQL_MOvimentazione.SQL_DS_CostiFornitore(strFiltroPiùAlto, strOrderPrezzoPiùAlto)
            For i As Integer = 0 To objDSCalcoloPrezzoPiùAlto.Tables(0).Rows.Count - 1
                If objDSCalcoloPrezzoPiùAlto.Tables(0).Rows(i).Item("PrzAcqScontato") Is System.DBNull.Value Then
                    lblInfoPrezzoPiùAlto.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
                Else
                    lblInfoPrezzoPiùAlto.Text = FormatNumber(objDSCalcoloPrezzoPiùAlto.Tables(0).Rows(i).Item("PrzAcqScontato"),
                                                                      ModSQL_TabParametri.SQL_intNumDecPrz)
                End If
                If objDSCalcoloPrezzoPiùAlto.Tables(0).Rows(i).Item("RagSociale_DescNominativo") Is System.DBNull.Value Then
                    lblInfoPrezzoPiùAltoF.Text = ""
                Else
                    lblInfoPrezzoPiùAltoF.Text = objDSCalcoloPrezzoPiùAlto.Tables(0).Rows(i).Item("RagSociale_DescNominativo")
                End If
                Exit For
            Next

            ' Same grouping as the highest-price query, but ordered by MIN(PrezzoUnitario) in
            ' ascending order.
            strOrderPrezzoPiùBasso = " ORDER BY MIN(PrezzoUnitario) "
            strFiltroPiùBasso = " AND IDArticolo = '" & int_IDArticolo & "' AND IDAnagrafica <> 0" & " And TipologiaConto = 'Costo'"
            objDSCalcoloPrezzoPiùBasso = ModSQL_MOvimentazione.SQL_DS_CostiFornitore(strFiltroPiùBasso, strOrderPrezzoPiùBasso)
            For i As Integer = 0 To objDSCalcoloPrezzoPiùBasso.Tables(0).Rows.Count - 1
                If objDSCalcoloPrezzoPiùBasso.Tables(0).Rows(i).Item("PrzAcqScontato") Is System.DBNull.Value Then
                    lblInfoPrezzoPiùBasso.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecPrz)
                Else
                    lblInfoPrezzoPiùBasso.Text = FormatNumber(objDSCalcoloPrezzoPiùBasso.Tables(0).Rows(i).Item("PrzAcqScontato"),
                                                                           ModSQL_TabParametri.SQL_intNumDecPrz)
                End If
                If objDSCalcoloPrezzoPiùBasso.Tables(0).Rows(i).Item("RagSociale_DescNominativo") Is System.DBNull.Value Then
                    lblInfoPrezzoPiùBassoF.Text = ""
                Else
                    lblInfoPrezzoPiùBassoF.Text = objDSCalcoloPrezzoPiùBasso.Tables(0).Rows(i).Item("RagSociale_DescNominativo")
                End If
                Exit For
            Next
        End If
        ' Runs in both branches, so the trend view is refreshed even when the article has no
        ' costs.
        VisualizzaAndamentoCostoArt(int_IDArticolo)
    End Sub


    ''' <summary>
    ''' Lets through only digits (codes 48–57), backspace (8), Ctrl+X (24), comma (44) and period
    ''' (46); any other key is replaced by the character with code 0.
    ''' </summary>
    Private Sub txtPrzListinoCostr_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPrzListinoCostr.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 46 Then
            KeyAscii = 0
        Else
            If KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If

        ' A period is turned into a comma, so the field always uses the comma as its decimal
        ' separator; e.g. typing "." in "12" gives "12,".
        If e.KeyChar = "." Then KeyAscii = 44
        ' Only one comma is allowed: with text "12,5", a second "," or "." is blanked. A comma in
        ' the first position is accepted here.
        If KeyAscii = 44 And txtPrzListinoCostr.Text.IndexOf(",") >= 0 Then KeyAscii = 0
        e.KeyChar = ChrW(KeyAscii)
        ' The 4-decimal purchase price is cleared on every key press, even for a rejected key, so
        ' it never stays out of step with the list price being typed.
        txtPrzAcq4Dec.Text = Nothing
    End Sub

    Private Sub txtPrzListinoCostr_GotFocus(ByVal sender As Object, e As EventArgs) Handles txtPrzListinoCostr.GotFocus
        ' The field is highlighted while it has focus and set back to white when it loses focus.
        YellowColor(txtPrzListinoCostr)
    End Sub


    Private Sub txtPrzListinoCostr_LostFocus(ByVal sender As Object, e As EventArgs) Handles txtPrzListinoCostr.LostFocus
        WhiteColor(txtPrzListinoCostr)
    End Sub
#End Region

    ''' <summary>
    ''' Same filter as the list-price field: digits, backspace, Ctrl+X, and a single comma, with a
    ''' period mapped to a comma. This field has no dependent field to clear.
    ''' </summary>
    Private Sub txtPrzAcquistoIvato_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPrzListinoCostruttoreIvato.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 46 Then
            KeyAscii = 0
        Else
            If KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If

        If e.KeyChar = "." Then KeyAscii = 44
        If KeyAscii = 44 And txtPrzListinoCostruttoreIvato.Text.IndexOf(",") >= 0 Then KeyAscii = 0
        e.KeyChar = ChrW(KeyAscii)

    End Sub

    Private Sub txtPrzAcquistoIvato_GotFocus(ByVal sender As Object, e As EventArgs) Handles txtPrzListinoCostruttoreIvato.GotFocus
        YellowColor(txtPrzListinoCostruttoreIvato)
    End Sub


    Private Sub txtPrzAcquistoIvato_LostFocus(ByVal sender As Object, e As EventArgs) Handles txtPrzListinoCostruttoreIvato.LostFocus
        WhiteColor(txtPrzListinoCostruttoreIvato)
    End Sub

    ''' <summary>
    ''' Accepts the same keys as the price fields, but also refuses a comma as the first character.
    ''' </summary>
    Private Sub txtEcoContributo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            KeyAscii = 0
        Else
            If KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If

        If e.KeyChar = "." Then KeyAscii = 44
        ' Blocks a leading separator: on an empty field, "." or "," becomes code 0.
        If txtEcoContributo.TextLength = 0 And KeyAscii = 44 Then KeyAscii = 0
        ' IndexOf > 0 is enough here because the line above never lets a comma reach position 0;
        ' with "3,5", another comma is refused.
        If KeyAscii = 44 And txtEcoContributo.Text.IndexOf(",") > 0 Then KeyAscii = 0

        e.KeyChar = ChrW(KeyAscii)
    End Sub

    Private Sub txtEcoContributo_GotFocus(ByVal sender As Object, e As EventArgs)
        YellowColor(txtEcoContributo)

    End Sub

    Private Sub txtEcoContributo_LostFocus(ByVal sender As Object, e As EventArgs)
        WhiteColor(txtEcoContributo)

    End Sub

    ''' <summary>
    ''' Recomputes the list price with VAT and the discounted price with VAT for the newly chosen
    ''' VAT code, then passes the rate on to the price lists. The empty Catch means any failure
    ''' leaves the fields as they were.
    ''' </summary>
    Private Sub cmbCodiceIVA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCodiceIVA.SelectedIndexChanged

        Try

            If AttivaFiltroInCmb = 0 Then Exit Sub  'out: la procedura NON è stata ancora istanziata dal FormLoad

            Dim strCodiceIVA As String
            Dim intIDCodiceIVA As Integer
            Dim sngAliqCodIVA As Single


            Dim strPrezzoNetto As String = txtPrzListinoCostr.Text
            Dim sngPrezzoNetto As Single

            ' An empty combo gives VAT ID 0, which is passed to CalcoloIVA unchanged.
            If Len2(cmbCodiceIVA.Text) = 0 Then
                intIDCodiceIVA = 0
            Else
                strCodiceIVA = cmbCodiceIVA.Text
                ' SelectedValue holds the VAT code ID; the combo text is only the visible
                ' description.
                intIDCodiceIVA = cmbCodiceIVA.SelectedValue

                sngAliqCodIVA = SQL_RicavaAliqIva(intIDCodiceIVA)
            End If

            ' The list price is read with the current culture; an empty or non-numeric list price
            ' counts as 0, like the discounted price below.
            Single.TryParse(txtPrzListinoCostr.Text, sngPrezzoNetto)
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(sngPrezzoNetto, intIDCodiceIVA), ModSQL_TabParametri.SQL_intNumDecPrz)

            Dim decNuovoPrezzoScontato As Decimal
            ' An empty discounted price counts as 0, so the discounted price with VAT is still
            ' filled in, with the VAT of a zero amount.
            If Len2(txtPrzAcqSc.Text) = 0 Then
                decNuovoPrezzoScontato = 0
            Else
                decNuovoPrezzoScontato = txtPrzAcqSc.Text
            End If

            ' When the 4-decimal discounted price is filled in, it is preferred over txtPrzAcqSc
            ' as the base for VAT, so the more precise value wins.
            If Len2(txtPrzSc4Dec.Text) = 0 Then
                txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(decNuovoPrezzoScontato, intIDCodiceIVA), ModSQL_TabParametri.SQL_intNumDecPrz)
            Else
                txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(txtPrzSc4Dec.Text, intIDCodiceIVA), ModSQL_TabParametri.SQL_intNumDecPrz)
            End If

            ' Runs only after both VAT amounts were computed without error.
            AggiornaAliquotaInListini()


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lighter version of the SelectedIndexChanged handler: typing in the VAT combo refreshes only
    ''' the list price with VAT, not the discounted price or the price lists.
    ''' </summary>
    Private Sub cmbCodiceIVA_TextChanged(sender As Object, e As EventArgs) Handles cmbCodiceIVA.TextChanged
        Try
            If AttivaFiltroInCmb = 0 Then Exit Sub  'out: la procedura NON è stata ancora istanziata dal FormLoad

            Dim strCodiceIVA As String
            Dim intIDCodiceIVA As Integer
            Dim sngAliqCodIVA As Single

            Dim strPrezzoNetto As String = txtPrzListinoCostr.Text
            Dim sngPrezzoNetto As Single

            If Len2(cmbCodiceIVA.Text) = 0 Then
                intIDCodiceIVA = 0
            Else
                strCodiceIVA = cmbCodiceIVA.Text
                ' When the typed text matches no item, SelectedValue cannot be converted to
                ' Integer; the exception is swallowed and the price with VAT is left as it was.
                intIDCodiceIVA = cmbCodiceIVA.SelectedValue

                sngAliqCodIVA = SQL_RicavaAliqIva(intIDCodiceIVA)
            End If
            Single.TryParse(txtPrzListinoCostr.Text, sngPrezzoNetto)

            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(sngPrezzoNetto, intIDCodiceIVA), ModSQL_TabParametri.SQL_intNumDecPrz)

        Catch ex As Exception
        End Try
    End Sub


#Region "FILTRI"

    ''' <summary>
    ''' Opens the warehouse table so the user can pick a warehouse, reloads both warehouse combos,
    ''' and then either restores the previous choice or shows the picked one.
    ''' </summary>
    Private Sub btnMagazzino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMagazzino.Click 'gestione sql Magazzino
        Try
            ' Reset before the dialog opens, so 0 afterwards is read as "nothing chosen" by the
            ' branch below.
            intElementoSel = 0
            Dim strCmbMag As String = cmbMagazzino.Text
            ' Both combo texts are saved before the lists are reloaded so the user's earlier
            ' values survive the refresh.
            Dim strCmbMagAss As String = cmbMagAssociato.Text

            AperturaForm.visTabMagazzini()
            PopolaSceltaMagazzini()
            ' The associated warehouse is always restored, whatever is picked in the dialog.
            cmbMagAssociato.Text = strCmbMagAss

            If intElementoSel = 0 Or intElementoSel = vbNullString Then
                'cmb mag reimposto il vecchio valore se c'era
                If Len2(strCmbMag) = 0 Then
                    cmbMagazzino.Text = Nothing
                Else
                    cmbMagazzino.Text = strCmbMag
                End If
            Else
                Dim strMagazzino As String
                ' The picked ID is turned back into the trimmed warehouse name, which is then set
                ' as the combo text; warehouse details are refreshed only in this branch.
                strMagazzino = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini" &
                                                                   " WHERE IDMagazzino = '" & intElementoSel & "'"))
                cmbMagazzino.Text = strMagazzino
                SelezionaMagazzinoSKDettagli()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbFornitore_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' Opens the VAT code table, reloads the VAT combo, and either restores the old text or selects
    ''' the picked code by ID.
    ''' </summary>
    Private Sub btnDescIVA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDescIVA.Click 'gestione sql Cod IVA
        Try
            intElementoSel = 0
            Dim strCmbCodIva As String = cmbCodiceIVA.Text

            AperturaForm.visCodiciIva(Me)

            PopolaCmbIva()

            If intElementoSel = 0 Or intElementoSel = vbNullString Then
                'reimposto il vecchio valore se c'era
                If Len2(strCmbCodIva) = 0 Then
                    cmbCodiceIVA.Text = Nothing
                Else
                    cmbCodiceIVA.Text = strCmbCodIva
                End If
            Else
                ' Selecting by value changes the index, which fires
                ' cmbCodiceIVA_SelectedIndexChanged; when AttivaFiltroInCmb is not 0, that
                ' recomputes the prices with VAT.
                cmbCodiceIVA.SelectedValue = intElementoSel
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Balloon tooltips with an info icon and the title "Help", set on the article list button and
    ''' the search box.
    ''' </summary>
    Private Sub init_tooltip()
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.ToolTipTitle = "Help"
        ToolTip1.SetToolTip(btnSelArticoli, "Visualizza l'Elenco degli Articoli registrati in Anagrafica")
        ToolTip1.SetToolTip(txtRicerca, "Dopo aver inserito il testo da cercare premere INVIO o fare clic su Conferma")
        ToolTip1.Active = True
    End Sub

    ''' <summary>
    ''' Loads the current article into stock. An unsaved article is first registered after
    ''' confirmation; the article type is synced to ARTICOLI; then, unless the type is 4, the load
    ''' dialog opens and the background worker starts.
    ''' </summary>
    Sub CaricaArtInMagazzino()

        ' No ID means the article has never been saved: on Yes it is validated and inserted, and
        ' on No, or when validation fails, nothing else happens.
        If Len2(txtIDArticolo.Text) = 0 Then
            Dim messaggio As String = "E' necessario registrare prima l'articolo Vuoi Registrare e proseguire?"
            Select Case MessageBox.Show(messaggio, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case MsgBoxResult.Yes
                    verificaInserimento()
                    If campiOK = False Then Exit Sub
                    InserisciModificaArticolo()
                    campiOK = True
                Case Else : Exit Sub
            End Select
        Else
            ' The warehouse check is made only for an article that already has an ID.
            If Len2(cmbMagazzino.Text) = 0 Then
                MessageBoxAutoClose.Show("Selezionare il Magazzino di riferimento", "errore")
                cmbMagazzino.Focus()
                Exit Sub
            End If
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        End If

        Dim strCatMerc As String
        If Len2(cmbCat.Text) = 0 Then
        Else : strCatMerc = cmbCat.Text
        End If


        Dim intIDTipologiaArt As Integer = _RicavaIDTipologiart()

        ' Reads the stored type so that the UPDATE below runs only when the type chosen on screen
        ' differs from it.
        Dim int_IDTipologiaArt_Registrato As Integer = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI" &
                                                                " WHERE IDArticolo = '" & intIDArticolo & "'", Nothing)

        If intIDTipologiaArt <> int_IDTipologiaArt_Registrato Then
            cl._sql_comando("UPDATE ARTICOLI SET IDTipologiaArticolo = '" & intIDTipologiaArt & "'" &
                                       " WHERE IDArticolo = '" & intIDArticolo & "'")
        End If

        ' Convert.ToInt32 on a missing SelectedValue gives 0.
        Dim int_IDMagazzino As Integer = Convert.ToInt32(cmbMagazzino.SelectedValue)

        ' Read again from the text box, so after a new registration the ID filled in by
        ' InserisciModificaArticolo is the one used for the load.
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

        'carico l'articolo in magazzino (non sto sul rettangolo servizio)
        If intIDTipologiaArt <> 4 Then 'servizio

            Dim dblNewOrdineAcqNumCarico As Double
            ' The supplier passed to the load dialog is the one stored on the article, not the one
            ' shown in the supplier combos.
            Dim int_IDFornitore As Integer = cl._sqlScalar_int("SELECT IDAnagraficaFornitore FROM ARTICOLI" &
                                                           " WHERE IDArticolo = '" & intIDArticolo & "'", Nothing)


            'funzione nella quale vengono tenute aggiornate le tabelle MOVIMENTAZIONEARTICOLI ed ARTICOLI 
            AperturaForm.visCarico(Me, Convert.ToInt32(txtIDArticolo.Text),
                                             dblNewOrdineAcqNumCarico, int_IDFornitore, int_IDMagazzino)


            ' RunWorkerAsync throws InvalidOperationException while the worker is running, so a
            ' second load during a run does not start the worker again.
            If BackgroundWorker_CaricoMag.IsBusy <> True Then
                ' Start the asynchronous operation.
                BackgroundWorker_CaricoMag.RunWorkerAsync()
            End If

            ' The grid of associated items is emptied after every stock load of a non-service
            ' article.
            dgElementiArtAss.Rows.Clear()

        End If

    End Sub

    Private Sub txtQtaCaricoIniziale_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtQtaCaricoIniziale)
    End Sub

    Private Sub txtQtaCaricoIniziale_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtQtaCaricoIniziale)
    End Sub

    Private Sub cmbFornitoreXPrimoCarico_GotFocus(sender As Object, e As EventArgs)
        YellowColor(cmbFornitoreXPrimoCarico)
    End Sub

    Private Sub cmbFornitoreXPrimoCarico_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(cmbFornitoreXPrimoCarico)
    End Sub

    ''' <summary>
    ''' Same key filter as the eco-contribution field: digits, backspace, Ctrl+X, period mapped to
    ''' comma, no leading comma and at most one comma; e.g. "5" followed by "." gives "5,".
    ''' </summary>
    Private Sub txtQtaCaricoIniziale_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            KeyAscii = 0
        Else
            If KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If

        If e.KeyChar = "." Then KeyAscii = 44
        If txtQtaCaricoIniziale.TextLength = 0 And KeyAscii = 44 Then KeyAscii = 0
        If KeyAscii = 44 And txtQtaCaricoIniziale.Text.IndexOf(",") > 0 Then KeyAscii = 0

        e.KeyChar = ChrW(KeyAscii)
    End Sub

    ''' <summary>
    ''' Picks the supplier for the first load from the contact list and keeps the ID text box in
    ''' step with the result.
    ''' </summary>
    Private Sub btnSelFornitorePrCarico_Click(sender As Object, e As EventArgs)
        Try   'gestione sql anagrafica
            intElementoSel = 0
            Dim strCmbFornitorePrimoCarico As String = cmbFornitoreXPrimoCarico.Text

            AperturaForm.visElencoNominativiPerDoc(Me, 0, 2)

            PopolacmbFornitoriXPrimoCarico()

            If intElementoSel = 0 Or intElementoSel = vbNullString Then
                'reimposto il vecchio valore se c'era
                If Len2(strCmbFornitorePrimoCarico) = 0 Then
                    cmbFornitoreXPrimoCarico.Text = Nothing
                Else
                    cmbFornitoreXPrimoCarico.Text = strCmbFornitorePrimoCarico
                End If
            Else
                ' Selection is by ID, which is taken from intElementoSel.
                cmbFornitoreXPrimoCarico.SelectedValue = intElementoSel
            End If

            ' Written only when a supplier was picked, so otherwise the ID box keeps the ID
            ' of the restored supplier.
            If Not (intElementoSel = 0 Or intElementoSel = vbNullString) Then txtIDFornPrimoCarico.Text = intElementoSel

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Copies the selected supplier's IDAnagrafica into the ID text box; an empty combo gives 0.
    ''' </summary>
    Private Sub cmbFornitoreXPrimoCarico_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            Dim intIDFornitore As Integer
            If Len2(cmbFornitoreXPrimoCarico.Text) = 0 Then
                intIDFornitore = 0
            Else
                ' SelectedItem is read by column name, so each item must carry an IDAnagrafica
                ' field; when nothing is selected this throws and the ID box keeps its old value.
                intIDFornitore = Convert.ToInt32(cmbFornitoreXPrimoCarico.SelectedItem("IDAnagrafica"))
            End If
            txtIDFornPrimoCarico.Text = intIDFornitore
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same ID sync as SelectedIndexChanged, but it runs on every edit of the text, so typing that
    ''' matches no item throws here and leaves the ID unchanged.
    ''' </summary>
    Private Sub cmbFornitoreXPrimoCarico_TextChanged(sender As Object, e As EventArgs)
        Try


            Dim intIDFornitore As Integer
            If Len2(cmbFornitoreXPrimoCarico.Text) = 0 Then
                intIDFornitore = 0
            Else
                intIDFornitore = Convert.ToInt32(cmbFornitoreXPrimoCarico.SelectedItem("IDAnagrafica"))
            End If
            txtIDFornPrimoCarico.Text = intIDFornitore

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the warehouse text; the associated warehouse and the selected value are left as
    ''' they are.
    ''' </summary>
    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnulla.LinkClicked
        cmbMagazzino.Text = Nothing
    End Sub

#End Region
End Class
