Partial Public Class Carico
    Inherits System.Windows.Forms.Form

#Region "Form"
    ''' <summary>
    ''' Runs on every activation, not just the first show, so returning to this window from a lookup
    ''' form always puts the cursor back on the quantity.
    ''' </summary>
    Private Sub Carico_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtQtà.Focus()
    End Sub

    Private Sub Carico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = VariabiliGlobali.IconaProgramma
        txtQtà.Focus()
        ' Restores the checkbox from the state saved under the control's name and this form's
        ' name.
        opzAggiornaPrezzo.Checked = _VisStatoCheckBox("opzAggiornaPrezzo", Name)
    End Sub
    ''' <summary>
    ''' Callers must run this before VIsualizzaArticolo or SelezionaArticolo: those set
    ''' SelectedValue on all three combos, which needs DataSource and ValueMember already bound.
    ''' </summary>
    Public Sub PopolaComboBox()
        PopolaCmbIva()
        PopolaTipoConto()
        PopolaCmbMagazzino()
    End Sub
    ''' <summary>
    ''' Shows an article for a given supplier and warehouse. The warehouse set here is later
    ''' replaced by SelezionaArticolo, which chooses the article's own warehouse or the default one.
    ''' </summary>
    Public Sub VIsualizzaArticolo(intIDArt As Integer, intIDCl As Integer, intIDForn As Integer, intIDMag As Integer)
        Dim StrSql As String

        txtIDArticolo.Text = intIDArt
        cmbMagazzino.SelectedValue = intIDMag
        txtIDFornitore.Text = intIDForn
        ' Looks up the supplier's display name by ID; SafeText wraps the scalar result before it
        ' is trimmed.
        txtFornitore.Text = SafeText(cl.sqlScalar_str(String.Format("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = {0}", intIDForn))).Trim

        ' The filter fragment starts with AND because SQL_DSArticoli appends it to its own WHERE
        ' clause. SelezionaArticolo then fills every field from the returned rows.
        StrSql = String.Format("AND IDArticolo = {0} ", intIDArt)
        SelezionaArticolo(SQL_DSArticoli(StrSql))
    End Sub

    ''' <summary>
    ''' Reloads the article whose ID is typed in txtIDArticolo. Convert.ToInt32 throws on empty or
    ''' non-numeric text, so callers must ensure the box holds a number.
    ''' </summary>
    Public Sub RicercaArt()
        Dim StrSql As String

        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        StrSql = String.Format("AND IDArticolo = {0} ", intIDArticolo)
        SelezionaArticolo(SQL_DSArticoli(StrSql))
    End Sub
#End Region
#Region "                    ARTICOLO"
    Private Sub btnRicercaArt_Click(sender As Object, e As EventArgs) Handles btnRicercaArt.Click
        Dim strQuery As String = Nothing
        Dim strDescrizioneArt As String

        ' Reset first, so that a 0 after the list closes means nothing was picked rather than a
        ' value left over from an earlier lookup.
        intElementoSel = 0
        AperturaForm.visElencoArticoli_Small(Me, 0, Nothing, Nothing, 0)
        ' Keeps the current description so it can be put back when the user closes the list
        ' without choosing.
        strDescrizioneArt = Trim(txtDescrArticolo.Text)
        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(strDescrizioneArt) = 0 Then
                txtDescrArticolo.Text = Nothing
            Else
                txtDescrArticolo.Text = strDescrizioneArt
            End If
        Else
            ' A chosen ID is written to both the text box and the field, because
            ' AggiornaSituazionaMagazzino later reads the ID back from the text box.
            txtIDArticolo.Text = intElementoSel
            intIDArticolo = intElementoSel
            strQuery = String.Format("AND IDArticolo = {0} ", intIDArticolo)
            SelezionaArticolo(SQL_DSArticoli(strQuery))
        End If
    End Sub

    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtQtà_GotFocus(sender As Object, e As EventArgs) Handles txtQtà.GotFocus
        YellowColor(txtQtà)
    End Sub

    Private Sub txtQtà_LostFocus(sender As Object, e As EventArgs) Handles txtQtà.LostFocus
        ' The value is parsed and stored in a Single. Non-numeric text and an empty box are
        ' shown as zero.
        Dim DcmQta As Single
        WhiteColor(txtQtà)
        If Len2(txtQtà.Text) = 0 Then
            DcmQta = 0
        ElseIf Not Single.TryParse(txtQtà.Text, DcmQta) Then
            DcmQta = 0
        End If
        ' "N" formatting uses the current culture's group separator and default decimal count.
        txtQtà.Text = String.Format("{0:N}", DcmQta)
    End Sub

    ''' <summary>
    ''' Filters keystrokes to ASCII digits 48–57, backspace (8), comma (44), period (46) and code
    ''' 24. A period becomes a comma, and a second comma is refused. A refused key is replaced with
    ''' character 0.
    ''' </summary>
    Private Sub txtPrzListinoCostr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrzListinoCostr.KeyPress
        Dim AscKey As Int16

        AscKey = Asc(e.KeyChar)
        If AscKey < 48 And AscKey <> 24 And AscKey <> 8 And AscKey <> 44 And AscKey <> 46 Then
            AscKey = 0
        ElseIf AscKey > 57 Then
            AscKey = 0
        End If
        If e.KeyChar = "." Then
            AscKey = 44
        End If
        If AscKey = 44 And txtPrzListinoCostr.Text.IndexOf(",") >= 0 Then
            AscKey = 0
        End If
        e.KeyChar = Chr(AscKey)

        ' Any keystroke clears the 4-decimal net price. On LostFocus this signals that the typed
        ' price, not the stored 4-decimal one, is the basis for VAT.
        txtPrzListinoCostrutt4Dec.Text = Nothing
    End Sub

    Private Sub txtPrzListinoCostr_GotFocus(sender As Object, e As EventArgs) Handles txtPrzListinoCostr.GotFocus
        YellowColor(txtPrzListinoCostr)
    End Sub

    ''' <summary>
    ''' Recomputes the VAT-inclusive list price and the 4-decimal net price when the user leaves the
    ''' list price box.
    ''' </summary>
    Private Sub txtPrzListinoCostr_LostFocus(sender As Object, e As EventArgs) Handles txtPrzListinoCostr.LostFocus
        Dim PrzListinoCstr As Decimal
        Dim AliquotaIVA As Integer

        WhiteColor(txtPrzListinoCostr)
        ' With a comma present, or three digits after the last dot, the dots are the group
        ' separators FormatNumber writes (1.234,50 or 1.234); only another dot becomes the comma.
        If InStr(txtPrzListinoCostr.Text, ",") = 0 And Len(txtPrzListinoCostr.Text) - InStrRev(txtPrzListinoCostr.Text, ".") <> 3 Then txtPrzListinoCostr.Text = txtPrzListinoCostr.Text.Replace(".", ",")
        If Len2(txtPrzListinoCostr.Text) = 0 Then
            PrzListinoCstr = 0
        ElseIf txtPrzListinoCostr.Text = "," Then
            PrzListinoCstr = 0
        Else
            PrzListinoCstr = CDec(txtPrzListinoCostr.Text)
        End If

        ' The selected IDCodiceIva value is passed to CalcoloIVA and scorporoIVA as the VAT
        ' argument.
        AliquotaIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)

        ' Example with SQL_intNumDecPrz at 2: a loaded price of 12.3456 shows as 12.35. If the
        ' user tabs through without typing, the 4-decimal box is still filled, so VAT is computed
        ' on 12.3456. Once the user types, VAT is computed on the typed value.
        If Len2(txtPrzListinoCostrutt4Dec.Text) = 0 Then
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(PrzListinoCstr, AliquotaIVA), SQL_intNumDecPrz)
        Else
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrzListinoCostrutt4Dec.Text), AliquotaIVA), SQL_intNumDecPrz)
        End If

        txtPrzListinoCostr.Text = FormatNumber(PrzListinoCstr, SQL_intNumDecPrz)
        ' The 4-decimal net is taken back out of the VAT-inclusive figure after that figure is
        ' rounded to SQL_intNumDecPrz decimals. It therefore carries that rounding.
        txtPrzListinoCostrutt4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrzListinoCostruttoreIvato.Text), AliquotaIVA), 4)

    End Sub

    ''' <summary>
    ''' Handles the VAT-inclusive list price box with the same key filter as the net box. It does
    ''' not clear the 4-decimal net price.
    ''' </summary>
    Private Sub txtPrzAcquistoIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrzListinoCostruttoreIvato.KeyPress
        Dim AscKey As Int16

        AscKey = Asc(e.KeyChar)
        If AscKey < 48 And AscKey <> 24 And AscKey <> 8 And AscKey <> 44 And AscKey <> 46 Then
            AscKey = 0
        ElseIf AscKey > 57 Then
            AscKey = 0
        End If
        If e.KeyChar = "." Then
            AscKey = 44
        End If
        If AscKey = 44 And txtPrzListinoCostruttoreIvato.Text.IndexOf(",") >= 0 Then
            AscKey = 0
        End If
        e.KeyChar = Chr(AscKey)
    End Sub

    Private Sub cmbRegistro_GotFocus(sender As Object, e As EventArgs) Handles cmbTipoConto.GotFocus
        YellowColor(cmbTipoConto)
    End Sub

    Private Sub cmbRegistro_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoConto.LostFocus
        WhiteColor(cmbTipoConto)
    End Sub

    Private Sub dteDataOperazione_GotFocus(sender As Object, e As EventArgs) Handles dteDataOperazione.GotFocus
        YellowColor(dteDataOperazione)
    End Sub

    Private Sub dteDataOperazione_LostFocus(sender As Object, e As EventArgs) Handles dteDataOperazione.LostFocus
        WhiteColor(dteDataOperazione)
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Clears the selected article ID before closing, so a caller reading intIDArticolo after
        ' Cancel gets 0.
        AzzeraVariabili()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub AzzeraVariabili()
        ' For an Integer, Nothing assigns 0.
        intIDArticolo = Nothing
    End Sub
#End Region
#Region "                      MAGAZZINO"
    Private Sub cmbMagazzino_GotFocus(sender As Object, e As EventArgs) Handles cmbMagazzino.GotFocus
        YellowColor(cmbMagazzino)
    End Sub

    Private Sub cmbMagazzino_LostFocus(sender As Object, e As EventArgs) Handles cmbMagazzino.LostFocus
        WhiteColor(cmbMagazzino)
    End Sub

    Private Sub btnMagazzino_Click(sender As Object, e As EventArgs) Handles btnMagazzino.Click
        intElementoSel = 0
        Dim objMagazzinoPrec As Object = cmbMagazzino.SelectedValue
        ' The warehouse table form may add or edit rows, so the combo is rebound afterwards,
        ' before the returned ID is selected.
        AperturaForm.visTabMagazzini()
        Call PopolaCmbMagazzino()
        ' With nothing picked, the warehouse chosen before is selected again.
        If intElementoSel = 0 Or intElementoSel = 0 Then
            cmbMagazzino.SelectedValue = If(objMagazzinoPrec, intElementoSel)
        Else
            cmbMagazzino.SelectedValue = intElementoSel
            intElementoSel = 0
        End If
    End Sub
    Public Sub PopolaCmbMagazzino()
        Dim ds As DataSet

        ds = SQL_DSTabMagazzini(Nothing)
        ' DataSource is assigned before DisplayMember and ValueMember. SelectedValue then returns
        ' IDMagazzino only once ValueMember is set.
        cmbMagazzino.DataSource = ds.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub
#End Region

#Region "                              REGISTRO"
    Public Sub PopolaTipoConto()
        Dim DS_TipoConto As DataSet

        DS_TipoConto = DS_Tab_TipoConto(Nothing, Nothing)
        cmbTipoConto.DataSource = DS_TipoConto.Tables("Tab_TipoConto")
        cmbTipoConto.DisplayMember = "Descrizione"
        cmbTipoConto.ValueMember = "IDTipoConto"
    End Sub

    Public Sub PopolaCmbIva()
        Dim ds As DataSet

        ds = SQL_DSTabellaCodiciIva(Nothing)
        cmbCodiceIVA.DataSource = ds.Tables("TabellaCodiciIva")
        cmbCodiceIVA.DisplayMember = "Descrizione"
        cmbCodiceIVA.ValueMember = "IDCodiceIva"
    End Sub

    ''' <summary>
    ''' A second KeyPress handler on the net list price box, so both run for each key. Each rewrites
    ''' e.KeyChar, which means a key refused by either one stays refused. This one also refuses a
    ''' comma typed into an empty box.
    ''' </summary>
    Private Sub txtPrezzoU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrzListinoCostr.KeyPress
        Dim AscKey As Int16

        AscKey = Asc(e.KeyChar)
        If AscKey < 48 And AscKey <> 24 And AscKey <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            AscKey = 0
        ElseIf AscKey > 57 Then
            AscKey = 0
        End If

        If e.KeyChar = "." Then '46
            AscKey = 44
        End If

        If txtPrzListinoCostr.TextLength = 0 And AscKey = 44 Then
            AscKey = 0
        End If

        If AscKey = 44 And txtPrzListinoCostr.Text.IndexOf(",") >= 0 Then '44
            AscKey = 0
        End If

        e.KeyChar = Chr(AscKey)
        txtPrzListinoCostrutt4Dec.Text = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' On Enter, an exact code match loads that article directly. A code that is only a prefix
    ''' opens the article list filtered by that prefix. If neither matches, nothing happens.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown
        Dim strQuery As String

        If e.KeyCode = Keys.Enter Then
            If Len2(txtCodArticolo.Text) = 0 Then
                txtCodArticolo.Focus()
            Else
                If SQL_VerEsistenzaCodArt(Trim(txtCodArticolo.Text), Nothing, Nothing) Then
                    ' Apici is applied to the typed code before it is embedded between quotes in
                    ' the SQL fragment.
                    strQuery = "AND CodiceArticolo = '" & Trim(Apici(txtCodArticolo.Text)) & "' "
                    SelezionaArticolo(SQL_DSArticoli(strQuery))
                ElseIf SQL_VerEsistenzaCodArtCheIniziaPer(Trim(txtCodArticolo.Text)) Then
                    intElementoSel = 0
                    AperturaForm.visElencoArticoli_Small(Me, 0, Trim(txtCodArticolo.Text), Nothing, 0)
                    ' intElementoSel is reset beforehand, so 0 means the list was closed without
                    ' choosing.
                    If intElementoSel = 0 Then Exit Sub
                    intIDArticolo = intElementoSel
                    strQuery = String.Format("AND IDArticolo = {0} ", intIDArticolo)
                    txtIDArticolo.Text = intIDArticolo
                    SelezionaArticolo(SQL_DSArticoli(strQuery))
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the article fields, prices, discounts and purchase account from the dataset. It then
    ''' enables the lot and date fields by article type and refreshes the stock panel for the chosen
    ''' warehouse.
    ''' </summary>
    Public Sub SelezionaArticolo(ds As DataSet)
        Dim intNumDecPrzAcq As Integer
        Dim IDConAcquisto As Integer, intIDMagazzinoArt As Integer
        Dim IntIDMagPred As Integer

        ' An Integer compared with Nothing is compared with 0. So a missing or zero default
        ' warehouse in TAB_PARAMETRI falls back to warehouse 1.
        IntIDMagPred = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If IntIDMagPred <> Nothing Then
            cmbMagazzino.SelectedValue = IntIDMagPred
        Else
            cmbMagazzino.SelectedValue = 1
        End If
        ' With several rows the last one wins. With none, the fields keep their previous values
        ' and intIDTipologiaArt keeps its last value.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            intIDTipologiaArt = ds.Tables(0).Rows(i)("IDTipologiaArticolo")
            txtIDArticolo.Text = ds.Tables(0).Rows(i)("IDArticolo")
            txtCodArticolo.Text = ds.Tables(0).Rows(i)("CodiceArticolo").ToString
            txtDescrArticolo.Text = ds.Tables(0).Rows(i)("Descrizione").ToString
            If ds.Tables(0).Rows(i)("IDMagazzinoAssociato") Is DBNull.Value Then
                intIDMagazzinoArt = Nothing
            Else
                intIDMagazzinoArt = CInt(ds.Tables(0).Rows(i)("IDMagazzinoAssociato"))
            End If
            ' Despite its name, intNumDecPrzAcq holds the article's IDCodiceIva here.
            intNumDecPrzAcq = CInt(ds.Tables(0).Rows(i)("IDCodiceIva"))
            cmbCodiceIVA.SelectedValue = intNumDecPrzAcq
            cmbTipoConto.SelectedValue = ds.Tables(0).Rows(i)("IDContoAcquisti")
            ' A null supplier price shows zero in all three boxes. Otherwise the 4-decimal box
            ' keeps full precision, while the other two use SQL_intNumDecPrz decimals.
            If ds.Tables(0).Rows(i)("PrezzoFornitore") Is DBNull.Value Then
                txtPrzListinoCostrutt4Dec.Text = FormatNumber(0, 4)
                txtPrzListinoCostr.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtPrzListinoCostruttoreIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
            Else
                txtPrzListinoCostrutt4Dec.Text = FormatNumber(ds.Tables(0).Rows(i)("PrezzoFornitore"), 4)
                txtPrzListinoCostr.Text = FormatNumber(ds.Tables(0).Rows(i)("PrezzoFornitore"), SQL_intNumDecPrz)
                txtPrzListinoCostruttoreIvato.Text = FormatNumber(ds.Tables(0).Rows(i)("PrezzoFornitoreIvato"), SQL_intNumDecPrz)
            End If

            If ds.Tables(0).Rows(i)("Sc1Forn") Is DBNull.Value Then
                txtScForn1.Text = Nothing
            Else
                txtScForn1.Text = ds.Tables(0).Rows(i)("Sc1Forn")
            End If
            If ds.Tables(0).Rows(i)("Sc2Forn") Is DBNull.Value Then
                txtScForn2.Text = Nothing
            Else
                txtScForn2.Text = ds.Tables(0).Rows(i)("Sc2Forn")
            End If
            If ds.Tables(0).Rows(i)("Sc3Forn") Is DBNull.Value Then
                txtScForn3.Text = Nothing
            Else
                txtScForn3.Text = ds.Tables(0).Rows(i)("Sc3Forn")
            End If
            If ds.Tables(0).Rows(i)("PrzAcqScontato") Is DBNull.Value Then
                txtPrzSc4Dec.Text = FormatNumber(0, 4)
                txtPrzAcqSc.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtPrzAcqScIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
            Else
                txtPrzSc4Dec.Text = FormatNumber(ds.Tables(0).Rows(i)("PrzAcqScontato"), 4)
                txtPrzAcqSc.Text = FormatNumber(ds.Tables(0).Rows(i)("PrzAcqScontato"), SQL_intNumDecPrz)
                txtPrzAcqScIvato.Text = FormatNumber(ds.Tables(0).Rows(i)("PrzAcqScontatoIvato"), SQL_intNumDecPrz)
            End If

            ' OrElse keeps the = 0 test from running on DBNull. A null or zero account falls back
            ' to the default purchase account in TAB_PARAMETRI.
            If ds.Tables(0).Rows(i)("IDContoAcquisti") Is DBNull.Value OrElse ds.Tables(0).Rows(i)("IDContoAcquisti") = 0 Then
                IDConAcquisto = cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)
            Else
                IDConAcquisto = Trim(CStr(ds.Tables(0).Rows(i)("IDContoAcquisti")))
            End If
            cmbTipoConto.SelectedValue = IDConAcquisto
        Next

        ' Type 2 enables lot/serial plus expiry and production dates. Type 3 enables lot/serial
        ' only. Every other type disables all of them.
        If intIDTipologiaArt = 2 Then
            txtLottoSeriale.Enabled = True
            btnApriElencoSerialiLotti.Enabled = True
            txtDataScadenza.Enabled = True
            dteDataScad.Enabled = True
            txtDataProdLotto.Enabled = True
            dteDataProd.Enabled = True
        ElseIf intIDTipologiaArt = 3 Then
            txtLottoSeriale.Enabled = True
            btnApriElencoSerialiLotti.Enabled = True
            txtDataScadenza.Enabled = False
            dteDataScad.Enabled = False
            txtDataProdLotto.Enabled = False
            dteDataProd.Enabled = False
        Else
            txtLottoSeriale.Enabled = False
            btnApriElencoSerialiLotti.Enabled = False
            txtDataScadenza.Enabled = False
            dteDataScad.Enabled = False
            txtDataProdLotto.Enabled = False
            dteDataProd.Enabled = False
        End If

        ' A zero associated warehouse means none, so the warehouse already in the combo (default
        ' or 1) is kept.
        If intIDMagazzinoArt <> Nothing Then
            intIDMagazzino = intIDMagazzinoArt
        Else
            intIDMagazzino = CInt(cmbMagazzino.SelectedValue)
        End If
        ' Changing SelectedValue raises SelectedIndexChanged when the index actually changes,
        ' which already refreshes the panel. The explicit call below covers the case where the
        ' index stays the same.
        cmbMagazzino.SelectedValue = intIDMagazzino
        Call AggiornaSituazionaMagazzino(intIDMagazzino)
    End Sub

    Private Sub cmbMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectedIndexChanged
        ' Keeps the intIDMagazzino field in step with the combo before refreshing the stock
        ' figures.
        If TypeOf cmbMagazzino.SelectedValue Is DataRowView Then Exit Sub
        intIDMagazzino = cmbMagazzino.SelectedValue

        Call AggiornaSituazionaMagazzino(intIDMagazzino)
    End Sub

    ''' <summary>
    ''' The parameter shadows the form field of the same name. An empty or zero article ID leaves
    ''' every figure as it was.
    ''' </summary>
    Public Sub AggiornaSituazionaMagazzino(intIDMagazzino As Integer)
        Dim SingQtaCaricata As Single
        Dim SingQtaScaricata As Single
        Dim SingGiacenza As Single
        Dim sglPrzCarico As Single
        Dim DataCarico As Date
        Dim DataScarico As Date
        Dim paramDataCarico As String

        If Len2(txtIDArticolo.Text) = 0 Then

        Else
            ' Also stores the text box ID in the intIDArticolo field, so the field always matches
            ' the article shown.
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
            If intIDArticolo = 0 Then

            Else
                ' Loaded, unloaded and on-hand quantities come from three separate queries for the
                ' same article and warehouse. They use SQL_intNumDecQta decimals, not the price
                ' decimal count.
                SingQtaCaricata = SQL_SommaCaricato(intIDArticolo, intIDMagazzino)
                SingQtaScaricata = SQL_SommaScaricato(intIDArticolo, intIDMagazzino)
                SingGiacenza = SQL_RicavaGiacenzaArticolo(intIDArticolo, CStr(intIDMagazzino))

                txtTotQtàCaricata.Text = FormatNumber(SingQtaCaricata, SQL_intNumDecQta)
                txtTotQtàScaricata.Text = FormatNumber(SingQtaScaricata, SQL_intNumDecQta)
                txtQtàDisponibile.Text = FormatNumber(SingGiacenza, SQL_intNumDecQta)

                'ULTIMI DATI ACQUISTO
                sglPrzCarico = SQL_RicavaPrzMedioAcquisto(CStr(intIDArticolo), CStr(intIDMagazzino))
                txtCostoMedio.Text = FormatNumber(sglPrzCarico, SQL_intNumDecPrz)

                sglPrzCarico = SQL_RicavaUltimoPrzAcquisto(CStr(intIDArticolo), CStr(intIDMagazzino), Nothing)
                txtCostoUltimo.Text = FormatNumber(sglPrzCarico, SQL_intNumDecPrz)

                ' The same empty date parameter is passed to all three date lookups. Each date is
                ' shown with CStr, in the current culture's date format.
                paramDataCarico = Nothing
                DataCarico = SQL_RicavaDataPrimoCarico(CStr(intIDArticolo), CStr(intIDMagazzino), paramDataCarico)
                txtDataPrimoCarico.Text = CStr(DataCarico)
                DataCarico = SQL_RicavaDataUltimoCarico(CStr(intIDArticolo), CStr(intIDMagazzino), paramDataCarico)
                txtDataUltimoCarico.Text = CStr(DataCarico)
                DataScarico = SQL_RicavaDataUltimoScarico(CStr(intIDArticolo), CStr(intIDMagazzino), paramDataCarico)
                txtDataUltimoScarico.Text = CStr(DataScarico)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the account type table, then rebinds the combo so new or edited accounts appear.
    ''' </summary>
    Private Sub btnRegistro_Click(sender As Object, e As EventArgs) Handles btnRegistro.Click
        Dim strTipoConto As String
        Try
            intElementoSel = 0
            AperturaForm.visTipoConto("", Me)

            ' Saved before PopolaTipoConto, because rebinding the DataSource resets the selection
            ' and text.
            strTipoConto = cmbTipoConto.Text
            PopolaTipoConto()

            ' With no selection the previous text is put back. Otherwise the chosen ID is
            ' selected. Any exception in the block is caught and ignored.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTipoConto) = 0 Then
                    cmbTipoConto.Text = Nothing
                Else
                    cmbTipoConto.Text = strTipoConto
                End If
            Else
                cmbTipoConto.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try

    End Sub


End Class
