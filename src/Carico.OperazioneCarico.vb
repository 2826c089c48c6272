Option Explicit On

Imports ObveVik.ModSQL_ARTICOLI
Imports ObveVik.ModSQL_TabArticoli_Prod
Imports ObveVik.Modulo_AggQtaDisp
Imports ObveVik.Modulo_AggiornaListini
Imports ObveVik.Modulo_IvaPredefinita
Imports ObveVik.ModSQL_TabParametri
Imports ObveVik.Mod_FunzioniSQL
Imports ObveVik.Mod_SqlDataHelper
Imports ObveVik.Mod_TabCodiciIva
Imports ObveVik.AperturaForm
Imports ObveVik.VerificaLunghezzaNulla

Partial Public Class Carico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click su pulsante: Carica
    ''' </summary>

    Private Sub btnCarica_Click(sender As System.Object, e As System.EventArgs) Handles btnCarica.Click
        ' Validation runs in a fixed order and stops at the first failure with a message: type,
        ' article, warehouse, supplier, quantity, production date, then the lot or serial rules.
        ' Only after the user confirms is anything written.
        Try
            Dim strLottoSeriale As String = ""
            Dim msg As String = ""
            ' These nullable locals share their names with the form's date pickers, so inside this
            ' method dteDataScad and dteDataProd mean the parsed dates, not the controls.
            Dim dteDataScad As Date? = Nothing
            Dim dteDataProd As Date? = Nothing

            'verfico codice articolo corretto
            If intIDTipologiaArt = ENUM_TIPOARTICOLO.Manodopera Then
                MessageBox.Show("Articolo / Servizio senza il supporto del magazzino " & vbCrLf & vbCrLf & "non può essere movimentato!", "Operazione di carico Magazzino", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' DbInteger of an empty or invalid ID gives 0 here, and 0 is treated as "no article
            ' selected".
            intIDArticolo = DbInteger(txtIDArticolo.Text)
            If intIDArticolo = 0 Then
                MessageBox.Show("Selezionare un articolo presente in archivio!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A warehouse is missing both when nothing is selected and when the selected value
            ' converts to 0.
            If cmbMagazzino.SelectedValue Is Nothing OrElse DbInteger(cmbMagazzino.SelectedValue) = 0 Then
                MessageBox.Show("Selezionare il magazzino di riferimento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'verifico codice cliente corretto
            Dim intIDFornitore As Integer = DbInteger(txtIDFornitore.Text)
            If intIDFornitore = 0 Then
                MessageBox.Show("Selezionare un Cliente/Fornitore presente in Archivio!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'verifico quantità da caricare
            Dim decQtaSel As Decimal = DbDecimal(txtQtà.Text)

            ' Zero and negative quantities are refused, including an empty field that DbDecimal
            ' turns into 0.
            If decQtaSel <= 0 Then
                MessageBox.Show("Inserire la Qtà da caricare!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtQtà.Focus()
                Exit Sub
            End If

            'verfico data produzione lotto se errata. solo se digitata
            If Not MaskedDateIsEmpty(txtDataProdLotto) Then
                dteDataProd = ToNullableDate(txtDataProdLotto.Text)
                If Not dteDataProd.HasValue Then
                    MessageBox.Show("Data di Produzione Lotto errata", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDataProdLotto.Focus()
                    Exit Sub
                End If
            End If

            'verifica che il lotto/seriale sia stato inserito controllando la lunghezza della stringa
            'verifica che non sia stato già aggiunto
            'verifica che la qtà sia esattamente uno
            If intIDTipologiaArt = 2 Then
                ' Lot items need both a lot code and an expiry date. The confirmation text then
                ' shows both dates, and the production date may still be empty there.
                If Len2(txtLottoSeriale.Text) = 0 Then
                    MessageBox.Show("Lotto Mancante", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLottoSeriale.Focus()
                    Exit Sub
                Else
                    'verifico data scadenza
                    If MaskedDateIsEmpty(txtDataScadenza) Then
                        MessageBox.Show("Data Scadenza mancante", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtDataScadenza.Focus()
                        Exit Sub
                    Else
                        dteDataScad = ToNullableDate(txtDataScadenza.Text)
                        If Not dteDataScad.HasValue Then
                            MessageBox.Show("Data Scadenza errata", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtDataScadenza.Focus()
                            Exit Sub
                        End If
                    End If
                    ' The confirmation text is built with the same quantity precision,
                    ' SQL_intNumDecQta, used elsewhere for quantities.
                    msg = "QUANTITA': " & FormatNumber(decQtaSel, SQL_intNumDecQta) & vbCrLf _
                & "DESCRIZIONE: " & SafeText(txtDescrArticolo.Text).Trim & vbCrLf _
                & "MAGAZZINO: " & SafeText(cmbMagazzino.Text).Trim & vbCrLf _
                & "LOTTO: " & SafeText(txtLottoSeriale.Text).Trim & vbCrLf _
                & "DATA SCAD.: " & DataPerDescrizione(dteDataScad) & vbCrLf _
                & "DATA PRODUZIONE: " & DataPerDescrizione(dteDataProd) & vbCrLf & vbCrLf & "Confermi?"
                End If
            ElseIf intIDTipologiaArt = 3 Then   'seriale

                ' Serial items must not reuse a serial number already recorded for the same
                ' article. The check runs before confirmation, so a duplicate never reaches the
                ' insert.
                If Len2(txtLottoSeriale.Text) = 0 Then
                    MessageBox.Show("Numero Seriale Mancante", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLottoSeriale.Focus()
                    Exit Sub
                Else
                    If verificaEsistSerialePerArticolo(intIDArticolo, SafeText(txtLottoSeriale.Text).Trim) Then
                        MessageBox.Show("Seriale già registrato per questo Articolo", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtLottoSeriale.Focus()
                        Exit Sub
                    End If
                End If

                ' A serial identifies a single unit, so any quantity above 1 is refused.
                If decQtaSel > 1 Then
                    MessageBox.Show("Seriali caricati più di una volta " & vbCrLf & "La qtà non può essere superiore a 1", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtQtà.Focus()
                    Exit Sub
                End If
                msg = "QUANTITA': " & FormatNumber(decQtaSel, SQL_intNumDecQta) & vbCrLf _
        & "DESCRIZIONE: " & SafeText(txtDescrArticolo.Text).Trim & vbCrLf _
        & "MAGAZZINO: " & SafeText(cmbMagazzino.Text).Trim & vbCrLf _
        & "N° SERIALE: " & SafeText(txtLottoSeriale.Text).Trim & vbCrLf & vbCrLf & "Confermi?"
            Else
                ' For article types other than 2 and 3 no lot or serial is checked, although
                ' whatever text is in txtLottoSeriale is still passed to the insert.
                msg = "QUANTITA': " & FormatNumber(decQtaSel, SQL_intNumDecQta) & vbCrLf _
        & "DESCRIZIONE: " & SafeText(txtDescrArticolo.Text).Trim & vbCrLf _
        & "MAGAZZINO: " & SafeText(cmbMagazzino.Text).Trim & vbCrLf & vbCrLf & "Confermi?"
            End If

            ' Answering No leaves the database untouched, because every write happens after this
            ' point.
            If MessageBox.Show(msg, "Operazione di carico", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

            'inizio operazione di carico
            Dim dteDataOperaz As Date = dteDataOperazione.Value.Date
            Dim intIDCategoria As Integer = 0
            Dim intIDTipoBene As Integer = 0
            ' The warehouse is read again from the combo. It was validated as non-zero above.
            Dim intIDMagazzinoMov As Integer = DbInteger(cmbMagazzino.SelectedValue)
            Dim intIDCodIva As Integer = 0
            Dim intIDUtente As Integer = intIDUtenteConnesso
            Dim anno As Integer = dteDataOperaz.Year
            Dim mese As Integer = 0
            Dim intIDPagamento As Integer = DbInteger(cmbTipoConto.SelectedValue)
            Dim intIDTipoPagamento As Integer = 0
            Dim intIDTabMovim As Integer = 0
            Dim intProvenienzaRubrica As Integer = 0

            Dim CodArticolo As String = SafeText(txtCodArticolo.Text).Trim
            Dim Categoria As String = ""
            Dim TipoBene As String = ""
            Dim descrConto As String = "Carico Merce in Magazzino"
            Dim NomeFornitore As String = SafeText(txtFornitore.Text).Trim
            Dim TipoDoc As String = ""
            ' The quantity is handed to the insert as Single, so it goes through Single precision
            ' rather than Decimal.
            Dim decQtaArt As Single = CSng(decQtaSel)
            Dim sngPrz As Single = 0.0F
            Dim dblPrezzoInCarico2 As Single = 0.0F
            Dim decPrzListinoCostAcq As Decimal = DbDecimal(txtPrzListinoCostrutt4Dec.Text)
            Dim decAliqIva As Decimal = 0


            ' intIDFornitore is always non-zero here because zero returned earlier, so the contact
            ' type is always looked up.
            If intIDFornitore <> 0 Then
                intProvenienzaRubrica = SQL_RicavaTipoContatto(intIDFornitore)

            End If
            TipoDoc = SQL_RicavaTipologiaConto(intIDPagamento)

            'carico dati articolo
            Dim ds As DataSet = ModSQL_ARTICOLI.SQL_DSArticoli(String.Format("AND IDArticolo = {0} ", intIDArticolo))
            ' If the article row cannot be read, the load stops before any write.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Impossibile recuperare i dati dell'articolo selezionato.", "Operazione di carico", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim dr As DataRow = ds.Tables(0).Rows(0)
            intIDCategoria = DbInteger(dr("IDcategorie"))
            ' A category ID that no longer exists is stored as 0 with an empty name, rather than
            ' passing on a dangling reference.
            If SQL_VerifEsistenzaCategoria(intIDCategoria) = False Then
                intIDCategoria = 0
                Categoria = ""
            Else
                Categoria = SQL_RicavacategoriaXID(intIDCategoria)
            End If

            TipoBene = SafeText(dr("Descrizione")).Trim
            intIDCodIva = DbInteger(dr("IDCodiceIva"))
            ' The VAT rate stored with the movement comes from the article's own VAT code, not
            ' from cmbCodiceIVA.
            decAliqIva = SQL_RicavaAliqIva(intIDCodIva)


            strLottoSeriale = SafeText(txtLottoSeriale.Text).Trim
            Dim strNomeMagazzino As String = SafeText(cmbMagazzino.Text).Trim
            Dim intRiferim_SerialeLottoPadre As Integer = 0
            Dim intRiferim_SerialeLottoSFiglio As Integer = 0
            Dim intNumeroFigliSerialeLotto As Integer = 0
            Dim strIDMarcaContatto1 As String = ""
            Dim strIDPost_Operat As String = ""
            ' Supplier discounts and prices are read from the form as shown. Empty fields become 0
            ' through DbDecimal.
            Dim sngScontoForn1 As Single = CSng(DbDecimal(txtScForn1.Text))
            Dim sngScontoForn2 As Single = CSng(DbDecimal(txtScForn2.Text))
            Dim sngScontoForn3 As Single = CSng(DbDecimal(txtScForn3.Text))
            Dim decPrzScontato As Decimal = DbDecimal(txtPrzSc4Dec.Text)
            Dim decPrzAcqScontatoIvato As Decimal = DbDecimal(txtPrzAcqScIvato.Text)
            Dim strNoteMovim As String = SafeText(txtNote.Text).Trim
            Dim blnSommaQtà As Boolean = False


            ' Writes the movement row of type "CARICO" with the article, supplier, warehouse,
            ' quantity, 4-decimal list price, VAT, lot or serial, dates, discounts and notes. The
            ' remaining literal arguments are passed as zeros, Nothing, empty strings or False.
            SQL_InserisciMovimentiInMagazzino(
dteDataOperaz,
              intIDCategoria,
              Categoria,
              intIDArticolo,
              CodArticolo,
              TipoBene,
              intIDFornitore,
              NomeFornitore,
              decQtaArt,
              sngPrz,
              decPrzListinoCostAcq,
              descrConto,
            anno,
          dblPrezzoInCarico2,
          mese,
          intIDTipoPagamento,
          intIDTabMovim,
          intIDTipoBene,
          intIDMagazzinoMov,
          intIDUtente,
          intIDCodIva,
          decAliqIva,
         intIDPagamento,
          "CARICO",
          strLottoSeriale,
          dteDataScad,
           intIDTipologiaArt,
          sngScontoForn1,
          sngScontoForn2,
          sngScontoForn3,
          0,
          Nothing,
          Nothing,
          0.0F,
          strNomeMagazzino,
          intProvenienzaRubrica,
          TipoDoc,
          intRiferim_SerialeLottoPadre,
          intRiferim_SerialeLottoSFiglio,
          intNumeroFigliSerialeLotto,
          strIDMarcaContatto1,
          strIDPost_Operat,
          intIDFornitore,
          NomeFornitore,
          dteDataProd,
          False,
         strNoteMovim,
           decPrzScontato,
          decPrzAcqScontatoIvato,
          blnSommaQtà,
          0
        )

            'aggiorna Giacenza in Tab.Articoli
            SQL_AggiornaGiacenzaInTabArticoli(intIDArticolo)

            'Se è flaggato: Aggiorna prezzi Listino Articolo
            If opzAggiornaPrezzo.Checked = True Then
                'converto le Stringhe in Decimal per poter eseguire la comparazione tra: 2 decimali del listino costruttore appena confermato e
                'gli stessi due decimali prima della modifica, senza eseguire un arrotondamento. Quindi effettuo un troncamento dei decimali senza analisi del calore
                Dim decPrzListinoCostrConfermato As Decimal = DbDecimal(txtPrzListinoCostr.Text)

                ' Both prices are cut to 2 decimals before comparing. For example, a 4-decimal
                ' price of 12.3456 becomes 12.34, while a displayed 12.35 stays 12.35, so the two
                ' count as different and the price updates run.
                Dim decPrzListinoCostrOrigFarTroncato As Decimal = ArrotondaPerDifettoDec(decPrzListinoCostAcq, 2)
                Dim decPrzListinoCostrConfermatoFarTroncato As Decimal = ArrotondaPerDifettoDec(decPrzListinoCostrConfermato, 2)

                ' When the truncated values match, none of the list, cost or discount updates run,
                ' even if the box is checked.
                If decPrzListinoCostrOrigFarTroncato <> decPrzListinoCostrConfermatoFarTroncato Then
                    ' The supplier list price is saved net and with VAT from the 4-decimal value,
                    ' then dependent price lists are rebuilt from it. This uses the form's VAT
                    ' code, taken from the article row.
                    SQL_AggPrezzoListinoCostruttore(intIDArticolo, intIDFornitore, decPrzListinoCostAcq, CalcoloIVA(decPrzListinoCostAcq, intIDCodIva))
                    AggiornaListiniDaModificaPrzBase(intIDArticolo, decPrzListinoCostAcq)

                    'ESTRAGGO IL CODICE ARTICOLO E LA SUA DESCRIZIONE PER GESTIRE CORRETTAMENTE TUTTE LE  TIPOLOGIE DI ARTICOLI
                    ModSQL_TabArticoli_Prod.SQL_AggiornaPrezzoInARTICOLI_PROD(intIDArticolo, decPrzListinoCostrConfermato, intIDCodIva, CodArticolo, TipoBene, intIDCategoria, intIDTipologiaArt)

                    ' The average cost is recalculated after the article and price updates above.
                    SQL_AggiornaCostoMedioInTabArticoli(intIDArticolo)

                    ' The discounted purchase price, its VAT-inclusive value and the three
                    ' discounts are saved for this article and supplier pair.
                    SQL_AggPrzAcqScontatoESconti(intIDArticolo, intIDFornitore, decPrzScontato, decPrzAcqScontatoIvato, sngScontoForn1, sngScontoForn2, sngScontoForn3)
                End If
            End If

            ' The warehouse view is refreshed for the warehouse just loaded.
            intIDMagazzino = DbInteger(cmbMagazzino.SelectedValue)
            AggiornaSituazionaMagazzino(intIDMagazzino)

            MessageBox.Show("Operazione di Carico Effettuata", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any exception from validation, lookups or writes ends here. Nothing in this method
            ' undoes the writes already made before the failure.
            MessageBox.Show("Errore durante il carico di magazzino." & vbCrLf & ex.Message, "Carico magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Filters typed characters. Digits, backspace (8) and code 24 pass, "." is turned into ",",
    ''' and everything else becomes Chr(0). A comma is refused in an empty box or when one is
    ''' already present, so typing "." in "12" gives "12," but typing "." in "12,5" is blocked.
    ''' </summary>
    Private Sub txtQtà_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtà.KeyPress
        Dim intChar As Short

        intChar = Asc(e.KeyChar)

        If (intChar < 48 And intChar <> 24 And intChar <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            intChar = 0
        ElseIf intChar > 57 Then
            intChar = 0
        End If

        If e.KeyChar = "." Then
            intChar = 44
        End If

        If txtQtà.TextLength = 0 And intChar = 44 Then
            intChar = 0
        End If

        ' Any existing comma blocks a second one.
        If intChar = 44 And txtQtà.Text.IndexOf(",") >= 0 Then
            intChar = 0
        End If

        e.KeyChar = Chr(intChar)

    End Sub

    Private Sub dteDataProd_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dteDataProd.ValueChanged
        ' Copies the picked date into the masked box, which is the field btnCarica_Click
        ' validates.
        txtDataProdLotto.Text = dteDataProd.Text
    End Sub

    Private Sub txtDataProdLotto_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDataProdLotto.GotFocus
        ' Highlights the field while it has focus. The matching LostFocus handler restores white.
        YellowColor(txtDataProdLotto)
    End Sub

    Private Sub txtDataProdLotto_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDataProdLotto.LostFocus
        WhiteColor(txtDataProdLotto)
    End Sub

    Private Sub dteDataScad_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dteDataScad.ValueChanged
        ' Keeps the expiry mask in step with the picker, because only the mask is validated.
        txtDataScadenza.Text = dteDataScad.Text
    End Sub

    Private Sub txtDataScadenza_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDataScadenza.GotFocus
        YellowColor(txtDataScadenza)
    End Sub

    Private Sub txtDataScadenza_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDataScadenza.LostFocus
        WhiteColor(txtDataScadenza)
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub

    Private Sub txtLottoSeriale_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Opens the list of lots (type 2) or serials (type 3) already recorded for the article. For
    ''' any other type the click does nothing.
    ''' </summary>
    Private Sub btnApriElencoSerialiLotti_Click(sender As System.Object, e As System.EventArgs) Handles btnApriElencoSerialiLotti.Click
        'se tipo articolo = serializzati cerco i seriali già inseriti per tale articolo
        Dim lngIDArticolo As Integer
        Dim strDescrArticolo As String

        ' An article ID must be present first. The ID text is then converted implicitly to an
        ' integer.
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBox.Show("Registrare o caricare prima l'articolo!")
            Exit Sub
        Else
            lngIDArticolo = txtIDArticolo.Text
        End If

        strDescrArticolo = Trim(txtDescrArticolo.Text)

        'elenco seriali, lotti, etc
        If intIDTipologiaArt = 2 Then
            'elenco lotti legati all'articolo
            visElencoSerialiLotto(Me, lngIDArticolo, intIDTipologiaArt, 0, strDescrArticolo)
        ElseIf intIDTipologiaArt = 3 Then
            'elenco seriali legati ad un articolo
            visElencoSerialiLotto(Me, lngIDArticolo, intIDTipologiaArt, 0, strDescrArticolo)
        End If
    End Sub

    ''' <summary>
    ''' This handler is wired to txtPrzListinoCostruttoreIvato, whatever its name says.
    ''' </summary>
    Private Sub txtPrzAcquistoIvato_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzListinoCostruttoreIvato.GotFocus
        YellowColor(txtPrzListinoCostruttoreIvato)
    End Sub

    ''' <summary>
    ''' On leaving the VAT-inclusive list price, the value is reformatted, and the net price is
    ''' extracted for the selected VAT code at display precision and at 4 decimals.
    ''' </summary>
    Private Sub txtPrzAcquistoIvato_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzListinoCostruttoreIvato.LostFocus
        WhiteColor(txtPrzListinoCostruttoreIvato)

        ' With a comma present, or three digits after the last dot, the dots are the group
        ' separators FormatNumber writes (1.234,50 or 1.234); only another dot becomes the comma.
        If InStr(txtPrzListinoCostruttoreIvato.Text, ",") = 0 And Len(txtPrzListinoCostruttoreIvato.Text) - InStrRev(txtPrzListinoCostruttoreIvato.Text, ".") <> 3 Then txtPrzListinoCostruttoreIvato.Text = txtPrzListinoCostruttoreIvato.Text.Replace(".", ",")

        Dim decPrzListinoCostruttIvato As Decimal

        ' An empty box or a lone comma counts as 0. Any other text is converted implicitly to
        ' Decimal using the current culture.
        If Len2(txtPrzListinoCostruttoreIvato.Text) = 0 Then
            decPrzListinoCostruttIvato = 0
        ElseIf txtPrzListinoCostruttoreIvato.Text = "," Then
            decPrzListinoCostruttIvato = 0
        Else
            decPrzListinoCostruttIvato = txtPrzListinoCostruttoreIvato.Text
        End If


        Dim intIDCodIva As Integer = cmbCodiceIVA.SelectedValue

        txtPrzListinoCostruttoreIvato.Text = FormatNumber(decPrzListinoCostruttIvato, SQL_intNumDecPrz)
        ' The 4-decimal net price is what btnCarica_Click later stores, so both net fields are
        ' refreshed together here.
        txtPrzListinoCostr.Text = FormatNumber(scorporoIVA(decPrzListinoCostruttIvato, intIDCodIva), SQL_intNumDecPrz)
        txtPrzListinoCostrutt4Dec.Text = FormatNumber(scorporoIVA(decPrzListinoCostruttIvato, intIDCodIva), 4)

    End Sub

    ''' <summary>
    ''' intElementoSel is reset before opening the VAT code list, so afterwards a non-zero value
    ''' means a code was chosen there.
    ''' </summary>
    Private Sub btnDescIVA_Click(sender As System.Object, e As System.EventArgs) Handles btnDescIVA.Click
        Try
            intElementoSel = 0
            Dim strTipoCodIva As String = cmbCodiceIVA.Text

            visCodiciIva(Me)

            'popolo combo codici iva
            PopolaCmbIva()

            'controllo se ho inserito un nuovo codice Iva in tabella
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTipoCodIva) = 0 Then
                    cmbCodiceIVA.Text = Nothing
                Else
                    cmbCodiceIVA.Text = strTipoCodIva
                End If

            Else
                cmbCodiceIVA.SelectedValue = intElementoSel
            End If

        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the VAT-inclusive list price from the net display price whenever the VAT code
    ''' changes. An empty combo uses code 0.
    ''' </summary>
    Private Sub cmbCodiceIVA_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbCodiceIVA.SelectionChangeCommitted
        Try
            Dim intIDCodIva As Integer
            If Len2(cmbCodiceIVA.Text) = 0 Then
                intIDCodIva = 0
            Else

                intIDCodIva = cmbCodiceIVA.SelectedValue
                SQL_RicavaAliqIva(intIDCodIva)
            End If

            ' Empty or non-numeric text makes this conversion throw. The empty Catch then leaves
            ' the VAT-inclusive field unchanged.
            Dim sngPrzListCostruttore As Single = txtPrzListinoCostr.Text
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(CalcoloIVA(CDec(sngPrzListCostruttore), intIDCodIva), SQL_intNumDecPrz)

        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub txtNote_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNote.GotFocus
        YellowColor(txtNote)
    End Sub

    Private Sub txtNote_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNote.LostFocus
        WhiteColor(txtNote)
    End Sub
    ''' <summary>
    ''' Applies up to three supplier discounts in cascade, each on the result of the previous one,
    ''' with arithmetic done in Single. For example, 100 with 10, 5 and 0 gives 90, then 85.5, then
    ''' 85.5.
    ''' </summary>
    Public Function CalcPrzScontato(przListinoCostruttore As Decimal, valSc1 As Single, valsc2 As Single, valsc3 As Single) As Decimal

        'applico lo sconto 1
        Dim sngPrzScontato As Decimal = CSng(przListinoCostruttore) - CSng(przListinoCostruttore) * valSc1 / 100

        'applico lo sconto 2
        Dim sngPrzScontato1 As Decimal = CSng(sngPrzScontato) - CSng(sngPrzScontato) * valsc2 / 100

        'applico lo sconto 3
        Dim sngPrzScontato2 As Decimal = CSng(sngPrzScontato1) - CSng(sngPrzScontato1) * valsc3 / 100

        Return sngPrzScontato2
    End Function


    Private Sub txtScForn1_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn1.GotFocus
        YellowColor(txtScForn1)
    End Sub

    Private Sub txtScForn1_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn1.LostFocus
        WhiteColor(txtScForn1)
    End Sub

    Private Sub txtScForn2_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn2.GotFocus
        YellowColor(txtScForn2)
    End Sub

    Private Sub txtScForn2_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn2.LostFocus
        WhiteColor(txtScForn2)
    End Sub

    Private Sub txtScForn3_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn3.GotFocus
        YellowColor(txtScForn3)
    End Sub

    Private Sub txtScForn3_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtScForn3.LostFocus
        WhiteColor(txtScForn3)
    End Sub

    Private Sub txtPrzAcqSc_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzAcqSc.GotFocus
        YellowColor(txtPrzAcqSc)
    End Sub

    ''' <summary>
    ''' Derives the VAT-inclusive discounted price. When txtPrzSc4Dec has been emptied by typing
    ''' here, the typed value is used; otherwise the 4-decimal value is used, so tabbing through
    ''' does not lose precision.
    ''' </summary>
    Private Sub txtPrzAcqSc_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzAcqSc.LostFocus
        WhiteColor(txtPrzAcqSc)

        Dim decPrzAcqSc As Decimal

        If Len2(txtPrzAcqSc.Text) = 0 Then
            decPrzAcqSc = 0.0F
        Else
            decPrzAcqSc = txtPrzAcqSc.Text
        End If

        Dim intIDCodIva As Integer = cmbCodiceIVA.SelectedValue


        If Len2(txtPrzSc4Dec.Text) = 0 Then
            txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(decPrzAcqSc, intIDCodIva), SQL_intNumDecPrz)
        Else
            txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(txtPrzSc4Dec.Text, intIDCodIva), SQL_intNumDecPrz)
        End If

        txtPrzAcqSc.Text = FormatNumber(decPrzAcqSc, SQL_intNumDecPrz)
        ' When empty, the 4-decimal net price is rebuilt by extracting VAT from the VAT-inclusive
        ' text just written. It may therefore differ slightly from what was typed.
        If Len2(txtPrzSc4Dec.Text) = 0 Then
            txtPrzSc4Dec.Text = FormatNumber(scorporoIVA(txtPrzAcqScIvato.Text, intIDCodIva), 4)
        End If


    End Sub

    Private Sub txtPrzAcqScIvato_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzAcqScIvato.GotFocus
        YellowColor(txtPrzAcqScIvato)
    End Sub

    ''' <summary>
    ''' Treats the VAT-inclusive discounted price as the source. Both net fields are recomputed from
    ''' it for the selected VAT code.
    ''' </summary>
    Private Sub txtPrzAcqScIvato_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrzAcqScIvato.LostFocus
        WhiteColor(txtPrzAcqScIvato)

        Dim decPrzAcqScIvato As Decimal

        ' An empty box counts as 0. Otherwise the text is converted implicitly to Decimal.
        If Len2(txtPrzAcqScIvato.Text) = 0 Then
            decPrzAcqScIvato = 0.0F
        Else
            decPrzAcqScIvato = txtPrzAcqScIvato.Text
        End If

        Dim intIDCodIva As Integer = cmbCodiceIVA.SelectedValue

        txtPrzAcqScIvato.Text = FormatNumber(decPrzAcqScIvato, SQL_intNumDecPrz)
        txtPrzAcqSc.Text = FormatNumber(scorporoIVA(decPrzAcqScIvato, intIDCodIva), SQL_intNumDecPrz)
        txtPrzSc4Dec.Text = FormatNumber(scorporoIVA(decPrzAcqScIvato, intIDCodIva), 4)

    End Sub

    ''' <summary>
    ''' Same character filter as txtQtà_KeyPress. Every keystroke also empties txtPrzSc4Dec, so
    ''' LostFocus recalculates from the newly typed price.
    ''' </summary>
    Private Sub txtPrzAcqSc_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrzAcqSc.KeyPress
        Dim intChar As Short

        intChar = Asc(e.KeyChar)

        If (intChar < 48 And intChar <> 24 And intChar <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            intChar = 0
        ElseIf intChar > 57 Then
            intChar = 0
        End If

        If e.KeyChar = "." Then
            intChar = 44
        End If

        If txtPrzAcqSc.TextLength = 0 And intChar = 44 Then
            intChar = 0
        End If

        If intChar = 44 And txtPrzAcqSc.Text.IndexOf(",") >= 0 Then
            intChar = 0
        End If

        e.KeyChar = Chr(intChar)

        txtPrzSc4Dec.Text = Nothing
    End Sub

    ''' <summary>
    ''' Same digit and single-comma filter. Unlike the net price box, it leaves txtPrzSc4Dec
    ''' untouched.
    ''' </summary>
    Private Sub txtPrzAcqScIvato_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrzAcqScIvato.KeyPress
        Dim intChar As Short

        intChar = Asc(e.KeyChar)

        If (intChar < 48 And intChar <> 24 And intChar <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            intChar = 0
        ElseIf intChar > 57 Then
            intChar = 0
        End If

        If e.KeyChar = "." Then
            intChar = 44
        End If

        If txtPrzAcqScIvato.TextLength = 0 And intChar = 44 Then
            intChar = 0
        End If

        If intChar = 44 And txtPrzAcqScIvato.Text.IndexOf(",") >= 0 Then
            intChar = 0
        End If

        e.KeyChar = Chr(intChar)

    End Sub

End Class
