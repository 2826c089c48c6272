Partial Public Class Scarica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the LostFocus half is handled for the description box, so leaving it always resets the
    ''' background to white.
    ''' </summary>
    Private Sub txtDescrArticolo_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDescrArticolo.LostFocus
        VariabiliGlobali.WhiteColor(txtDescrArticolo)
    End Sub


    ''' <summary>
    ''' The yellow-on-focus, white-on-leave pair marks the active field; the same pattern is
    ''' repeated for the other inputs below.
    ''' </summary>
    Private Sub txtQtà_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtQtà.GotFocus
        VariabiliGlobali.YellowColor(txtQtà)
    End Sub


    ''' <summary>
    ''' Normalises the quantity on leave: empty text becomes 0, and anything else is parsed with the
    ''' current culture and written back with "{0:N}" (two decimals with group separators, e.g.
    ''' 1234.5 shows as "1.234,50" under an Italian culture).
    ''' </summary>
    Private Sub txtQtà_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtQtà.LostFocus
        VariabiliGlobali.WhiteColor(txtQtà)

        Dim myQtà As Single

        If VerificaLunghezzaNulla.Len2(txtQtà.Text) = 0 Then
            myQtà = 0
        ElseIf Not Single.TryParse(txtQtà.Text, myQtà) Then
            ' Text that is not a number is shown as 0.
            myQtà = 0
        End If

        txtQtà.Text = String.Format("{0:N}", myQtà)
    End Sub

    Private Sub txtPrezzoU_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPrezzoU.GotFocus
        VariabiliGlobali.YellowColor(txtPrezzoU)
    End Sub

    ''' <summary>
    ''' Recomputes the three price boxes from the typed net price. The gross price is built from
    ''' txtPrz4Dec when it holds a value, otherwise from the typed price. The net is then rounded to
    ''' SQL_intNumDecPrz decimals, and txtPrz4Dec is rebuilt to 4 decimals by taking VAT back out of
    ''' the displayed gross.
    ''' </summary>
    Private Sub txtPrezzoU_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrezzoU.LostFocus
        VariabiliGlobali.WhiteColor(txtPrezzoU)

        If InStr(txtPrezzoU.Text, ",") = 0 And Len(txtPrezzoU.Text) - InStrRev(txtPrezzoU.Text, ".") <> 3 Then txtPrezzoU.Text = txtPrezzoU.Text.Replace(".", ",")

        Dim PrezzoU As Decimal

        If VerificaLunghezzaNulla.Len2(txtPrezzoU.Text) = 0 Then
            PrezzoU = 0
        ElseIf txtPrezzoU.Text = "," Then
            PrezzoU = 0
        Else
            PrezzoU = CDec(txtPrezzoU.Text)
        End If

        ' The VAT code currently selected in the combo is used for both the CalcoloIVA and
        ' scorporoIVA calls.
        Dim intIDCodiceIVA As Integer = Convert.ToInt32(cmbCodiceIVA.SelectedValue)

        'Se è compilato txtPrezzo a 4 dec allora calcolo 
        If VerificaLunghezzaNulla.Len2(txtPrz4Dec.Text) = 0 Then
            txtPrezzoUIvato.Text = FormatNumber(CalcoloIVA(PrezzoU, intIDCodiceIVA), SQL_intNumDecPrz)
        Else
            txtPrezzoUIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrz4Dec.Text), intIDCodiceIVA), SQL_intNumDecPrz)
        End If

        txtPrezzoU.Text = FormatNumber(PrezzoU, SQL_intNumDecPrz)
        ' The gross computed above has just been written to txtPrezzoUIvato, so this line must
        ' stay after it.
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrezzoUIvato.Text), intIDCodiceIVA), 4)

    End Sub

    Private Sub cmbRegistro_GotFocus(sender As System.Object, e As System.EventArgs) Handles cmbTipoConto.GotFocus
        VariabiliGlobali.YellowColor(cmbTipoConto)
    End Sub

    Private Sub cmbRegistro_LostFocus(sender As System.Object, e As System.EventArgs) Handles cmbTipoConto.LostFocus
        VariabiliGlobali.WhiteColor(cmbTipoConto)
    End Sub

    Private Sub dteDataOperazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles dteDataOperazione.GotFocus
        VariabiliGlobali.YellowColor(dteDataOperazione)
    End Sub

    Private Sub dteDataOperazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles dteDataOperazione.LostFocus
        VariabiliGlobali.WhiteColor(dteDataOperazione)
    End Sub


    ''' <summary>
    ''' Only the article ID is zeroed before the dialog closes with DialogResult.Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        AzzeraVariabili()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Sub AzzeraVariabili()
        intIDArticolo = 0
    End Sub

    Private Sub cmbMagazzino_GotFocus(sender As System.Object, e As System.EventArgs) Handles cmbMagazzino.GotFocus
        VariabiliGlobali.YellowColor(cmbMagazzino)
    End Sub

    Private Sub cmbMagazzino_LostFocus(sender As System.Object, e As System.EventArgs) Handles cmbMagazzino.LostFocus
        VariabiliGlobali.WhiteColor(cmbMagazzino)
    End Sub

    Private Sub btnMagazzino_Click(sender As System.Object, e As System.EventArgs) Handles btnMagazzino.Click
        ' intElementoSel is cleared first so that a value left over from an earlier lookup is not
        ' taken as this selection.
        intElementoSel = Nothing
        Dim objMagazzinoPrec As Object = Me.cmbMagazzino.SelectedValue
        visTabMagazzini()

        ' The warehouse list is reloaded before SelectedValue is set, so the chosen ID is matched
        ' against fresh rows.
        PopolaCmbMagazzino()

        ' se non hai selezionato nulla allora...
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            Me.cmbMagazzino.SelectedValue = If(objMagazzinoPrec, intElementoSel)
        Else
            Me.cmbMagazzino.SelectedValue = intElementoSel
            intElementoSel = Nothing

        End If
    End Sub

    Private Sub txtCodBarre_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodBarre.GotFocus
        VariabiliGlobali.YellowColor(txtCodBarre)
    End Sub

    Private Sub txtCodBarre_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodBarre.LostFocus
        VariabiliGlobali.WhiteColor(txtCodBarre)
    End Sub

    ''' <summary>
    ''' This runs on every KeyDown, not only on Enter. KeyDown fires before the pressed key reaches
    ''' the text, so each search uses the text as it stood before that key. Any exception is
    ''' swallowed, leaving the form unchanged.
    ''' </summary>
    Private Sub txtCodBarre_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodBarre.KeyDown
        Try

            'Controllo se il campo non è nullo
            If VerificaLunghezzaNulla.Len2(txtCodBarre.Text) = 0 Then
                Exit Sub
            End If

            Dim myCodBarre As String = Trim(txtCodBarre.Text)
            ' The trimmed barcode is passed through Apici and becomes an extra AND clause for
            ' SQL_DSArticoli.
            Dim strWhere As String = "AND Barcode = '" & Apici(myCodBarre) & "' "

            SelezionaArticolo(SQL_DSArticoli(strWhere))

        Catch ex As Exception

        End Try
    End Sub

    Sub PopolaCmbIva()
        Dim ds As DataSet = SQL_DSTabellaCodiciIva(Nothing)
        ' Because ValueMember is IDCodiceIva, SelectedValue elsewhere in the form is matched
        ' against VAT code IDs, not descriptions.
        cmbCodiceIVA.DataSource = ds.Tables("TabellaCodiciIva")
        cmbCodiceIVA.DisplayMember = "Descrizione"
        cmbCodiceIVA.ValueMember = "IDCodiceIva"
    End Sub

    Sub PopolaCmbMagazzino()
        Dim ds As DataSet = SQL_DSTabMagazzini(Nothing)

        ' SelectedValue assignments in SelezionaArticolo and btnMagazzino_Click rely on
        ' IDMagazzino being the value member.
        cmbMagazzino.DataSource = ds.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"

    End Sub

    Sub PopolaTipoConto()
        Dim ds As DataSet = DS_Tab_TipoConto(Nothing, Nothing)

        cmbTipoConto.DataSource = ds.Tables("Tab_TipoConto")

        cmbTipoConto.DisplayMember = "Descrizione"
        cmbTipoConto.ValueMember = "IDTipoConto"
    End Sub

    ''' <summary>
    ''' Filters price keystrokes so that only digits, backspace, code 24 and one decimal comma get
    ''' through. A "." is turned into "," (ASCII 44). Any rejected key is replaced with Chr(0).
    ''' </summary>
    Private Sub txtPrezzoU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrezzoU.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And Not e.KeyChar = "." And Not e.KeyChar = "," Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If
        If e.KeyChar = "." Then
            KeyAscii = 44
        End If
        ' A comma cannot be the first character: typing "." into an empty box is dropped.
        If txtPrezzoU.TextLength = 0 And KeyAscii = 44 Then
            KeyAscii = 0
        End If
        ' Once a comma exists, further commas are dropped. For example,
        ' with "12,5" IndexOf returns 2, so another "." is ignored.
        If KeyAscii = 44 And Me.txtPrezzoU.Text.IndexOf(",") >= 0 Then
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)

        'mando a null:
        txtPrz4Dec.Text = Nothing
    End Sub

    ''' <summary>
    ''' Lookup by article code runs only on Enter. An exact code match loads that article directly.
    ''' Otherwise, if some codes start with the text, a picker opens and the chosen ID is loaded. If
    ''' neither holds, nothing changes.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodArticolo.KeyDown
        Dim strWhere As String

        If e.KeyCode = Keys.Enter Then
            If VerificaLunghezzaNulla.Len2(txtCodArticolo.Text) = 0 Then
                txtCodArticolo.Focus()
                Exit Sub
            End If

            If SQL_VerEsistenzaCodArt(Trim(Me.txtCodArticolo.Text), Nothing, Nothing) = False Then
                If SQL_VerEsistenzaCodArtCheIniziaPer(Trim(Me.txtCodArticolo.Text)) = True Then
                    visElencoArticoli_Small(Me, 0, Trim(Me.txtCodArticolo.Text), Nothing, 0)

                    ' intElementoSel is read here as the article ID picked in the list opened on
                    ' the line above.
                    intIDArticolo = intElementoSel
                    strWhere = "AND IDArticolo = '" & intIDArticolo & "' "

                    Me.txtIDArticolo.Text = intIDArticolo

                    SelezionaArticolo(SQL_DSArticoli(strWhere))
                End If

            Else
                strWhere = "AND CodiceArticolo = '" & Trim(Apici(Me.txtCodArticolo.Text)) & "' "

                SelezionaArticolo(SQL_DSArticoli(strWhere))

            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the article rows in ds. The warehouse combo is first set to the default
    ''' from TAB_PARAMETRI, or to ID 1 when that value is 0. Each row then overwrites the fields, so
    ''' with several rows the last one wins. With zero rows, the type and the text boxes keep their
    ''' previous values, and the default warehouse is refreshed.
    ''' </summary>
    Sub SelezionaArticolo(ByVal ds As DataSet)

        Dim i As Integer
        Dim int As Integer
        Dim intIDContoVendita As Integer
        Dim intMagazzinoAssoc As Integer

        Dim prz4Dec As Decimal

        Dim intDefMagAcquisto As Integer

        intDefMagAcquisto = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

        If intDefMagAcquisto <> 0 Then
            ' Changing SelectedValue can raise cmbMagazzino_SelectedIndexChanged. At this point
            ' txtIDArticolo still holds the previous article, so that refresh uses the old ID.
            Me.cmbMagazzino.SelectedValue = intDefMagAcquisto
        Else
            Me.cmbMagazzino.SelectedValue = 1 'magazzino celo
        End If


        For i = 0 To ds.Tables(0).Rows.Count - 1 Step 1

            intIDTipologiaArt = ds.Tables(0).Rows(i)("IDTipologiaArticolo")
            txtIDArticolo.Text = ds.Tables(0).Rows(i)("IDArticolo")
            txtCodArticolo.Text = ds.Tables(0).Rows(i)("CodiceArticolo").ToString
            txtDescrArticolo.Text = ds.Tables(0).Rows(i)("Descrizione").ToString
            int = ds.Tables(0).Rows(i)("IDCodiceIva")
            cmbCodiceIVA.SelectedValue = int

            prz4Dec = CDec(ds.Tables(0).Rows(i)("PrezzoFornitore"))


            ' The supplier price is treated as the net price. Gross and 4-decimal net are derived
            ' the same way as in txtPrezzoU_LostFocus.
            txtPrezzoUIvato.Text = FormatNumber(CalcoloIVA(prz4Dec, int), SQL_intNumDecPrz)
            txtPrezzoU.Text = FormatNumber(prz4Dec, SQL_intNumDecPrz)

            txtPrz4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrezzoUIvato.Text), int), 4)


            ' A missing or zero sales account falls back to IDContoVend from TAB_PARAMETRI.
            If ds.Tables(0).Rows(i)("IDContoVendita") Is System.DBNull.Value Then
                intIDContoVendita = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
            ElseIf ds.Tables(0).Rows(i)("IDContoVendita") = 0 Then
                intIDContoVendita = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
            Else
                intIDContoVendita = Trim(ds.Tables(0).Rows(i)("IDContoVendita"))
            End If


            cmbTipoConto.SelectedValue = intIDContoVendita

            ' A null associated warehouse is stored as 0, which later means "use the combo's
            ' warehouse".
            If ds.Tables(0).Rows(i)("IDMagazzinoAssociato") Is System.DBNull.Value Then
                intMagazzinoAssoc = 0
            Else
                intMagazzinoAssoc = ds.Tables(0).Rows(i)("IDMagazzinoAssociato")
            End If

        Next

        ' Field states follow the article type. Type 2 enables the lot/serial box, its list
        ' button, and both expiry and production dates. Type 3 enables only the lot/serial box and
        ' button. Any other value disables all six controls.
        Select Case intIDTipologiaArt
            Case 2 'Lotto
                txtLottoSeriale.Enabled = True
                btnApriElencoSerialiLotti.Enabled = True
                txtDataScadenza.Enabled = True
                dteDataScad.Enabled = True
                txtDataProdLotto.Enabled = True
                dteDataProd.Enabled = True

            Case 3 'Seriale
                txtLottoSeriale.Enabled = True
                btnApriElencoSerialiLotti.Enabled = True
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False

            Case Else 'ogni altro valore vale 1 e cioè Normale
                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False

        End Select

        'magazzino associato...
        If intMagazzinoAssoc <> 0 Then
            intIDMagazzino = intMagazzinoAssoc
        Else
            intIDMagazzino = CInt(cmbMagazzino.SelectedValue)
        End If

        cmbMagazzino.SelectedValue = intIDMagazzino

        ' This call is explicit because setting SelectedValue to the value already selected raises
        ' no SelectedIndexChanged, and the figures must still show the new article.
        AggiornaSituazionaMagazzino(intIDMagazzino)

    End Sub

    Private Sub cmbMagazzino_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbMagazzino.SelectedIndexChanged
        intIDMagazzino = Convert.ToInt32(cmbMagazzino.SelectedValue)
        AggiornaSituazionaMagazzino(intIDMagazzino)
    End Sub

    ''' <summary>
    ''' Shows movement totals, costs and dates for the current article in the given warehouse. It
    ''' exits when txtIDArticolo is empty or 0. The parameter hides the field of the same name, so
    ''' the field is not changed here. Quantities use SQL_intNumDecQta decimals and costs use
    ''' SQL_intNumDecPrz.
    ''' </summary>
    Sub AggiornaSituazionaMagazzino(ByVal intIDMagazzino As Integer)

        'if non è un articolo nuovo...
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            Exit Sub
        End If

        ' Non-numeric text in txtIDArticolo makes Convert.ToInt32 throw here.
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

        If intIDArticolo = 0 Then
            Exit Sub
        End If

        Dim qtàCaricato As Single
        Dim qtàScaricato As Single
        Dim qtàDisponibile As Single
        Dim prezzoMedio As Single
        Dim prezzoUltimo As Single

        qtàCaricato = SQL_SommaCaricato(intIDArticolo, intIDMagazzino)
        qtàScaricato = SQL_SommaScaricato(intIDArticolo, intIDMagazzino)
        qtàDisponibile = SQL_RicavaGiacenzaArticolo(intIDArticolo, intIDMagazzino)
        txtTotQtàCaricata.Text = FormatNumber(qtàCaricato, SQL_intNumDecQta)
        txtTotQtàScaricata.Text = FormatNumber(qtàScaricato, SQL_intNumDecQta)
        txtQtàDisponibile.Text = FormatNumber(qtàDisponibile, SQL_intNumDecQta)

        prezzoMedio = SQL_RicavaPrzMedioAcquisto(intIDArticolo, intIDMagazzino)
        txtCostoMedio.Text = FormatNumber(prezzoMedio, SQL_intNumDecPrz)

        prezzoUltimo = SQL_RicavaUltimoPrzAcquisto(intIDArticolo, intIDMagazzino, Nothing)
        txtCostoUltimo.Text = FormatNumber(prezzoUltimo, SQL_intNumDecPrz)

        Dim dataPrimoCarico As Date
        Dim dataUltimoCarico As Date
        Dim dataUltimoScarico As Date

        Dim dateStr As String
        dateStr = Nothing

        dataPrimoCarico = SQL_RicavaDataPrimoCarico(intIDArticolo, intIDMagazzino, dateStr)
        ' The Date is converted implicitly to text using the current culture's date format.
        txtDataPrimoCarico.Text = dataPrimoCarico

        dataUltimoCarico = SQL_RicavaDataUltimoCarico(intIDArticolo, intIDMagazzino, dateStr)
        txtDataUltimoCarico.Text = dataUltimoCarico

        dataUltimoScarico = SQL_RicavaDataUltimoScarico(intIDArticolo, intIDMagazzino, dateStr)
        txtDataUltimoScarico.Text = dataUltimoScarico
    End Sub

    ''' <summary>
    ''' Opens the account-type list and reloads the combo. If nothing was picked, the text shown
    ''' before the reload is put back (or cleared when it was empty), because rebinding changes the
    ''' displayed item. Exceptions are reported in a message box.
    ''' </summary>
    Private Sub btnRegistro_Click(sender As System.Object, e As System.EventArgs) Handles btnRegistro.Click
        Try
            intElementoSel = Nothing
            visTipoConto("", Me)

            Dim strTipoContoPrec As String
            strTipoContoPrec = Me.cmbTipoConto.Text

            PopolaTipoConto()
            ' se non hai selezionato nulla allora...
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strTipoContoPrec) = 0 Then
                    Me.cmbTipoConto.Text = Nothing
                Else
                    Me.cmbTipoConto.Text = strTipoContoPrec
                End If

            Else
                Me.cmbTipoConto.SelectedValue = intElementoSel
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
