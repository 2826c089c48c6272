Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Scarica
    Inherits System.Windows.Forms.Form

#Region "Form Load/Closing"

    ''' <summary>
    ''' Runs every check first and returns at the first failure with focus on the faulty field.
    ''' Nothing is written until the user answers Yes to the summary, and then one outgoing movement
    ''' is inserted and the stock figures are refreshed.
    ''' </summary>
    Private Sub btnScarica_Click(sender As Object, e As EventArgs) Handles btnScarica.Click
        Dim strDescOperazione As String
        Dim dblQtà As Single
        Dim strLottoSerialeDaIns, strDataScadenza, strDataProduzione As String

        ' Controllo di avere un magazzino 
        ' effettiva esistenza dell'articolo
        If intIDTipologiaArt = ENUM_TIPOARTICOLO.Manodopera Then
            MessageBox.Show("Articolo / Servizio senza il supporto del magazzino " & vbCrLf & vbCrLf & "non può essere movimentato!", "Operazione di scarico Magazzino", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' An empty ID or "0" both mean no article is chosen; txtDescrArticolo_KeyDown writes "0"
        ' when the description is cleared with Backspace.
        If (Len2(txtIDArticolo.Text) = 0 Or Trim(txtIDArticolo.Text) = "0") Then
            MessageBox.Show("Selezionare un articolo presente in archivio!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescrArticolo.Focus()
            Exit Sub
        End If
        ' SelectedValue stays Nothing until a warehouse is picked from the bound list.
        If cmbMagazzino.SelectedValue = Nothing Then
            MessageBox.Show("Selezionare il magazzino di riferimento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Same empty-or-"0" rule as the article; txtNominativo_KeyDown sets "0" on Backspace.
        If (Len2(txtIDNominativo.Text) = 0 Or Trim(txtIDNominativo.Text) = "0") Then  ' >>> QUESTO CONTROLLO AVVIENE PIU AVANTI !!!!!
            MessageBox.Show("Selezionare un Cliente/Fornitore presente in Archivio!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNominativo.Focus()
            Exit Sub
        End If

        ' Controllo di aver inserito la validita''
        If Len2(txtQtà.Text) = 0 Then
            MessageBox.Show("Inserire la Qtà da caricare!")
            txtQtà.Focus()
            Exit Sub
        Else
            ' CSng follows the current culture. The KeyPress filter turns "." into ",", so input
            ' such as "2,5" arrives here with a comma.
            dblQtà = CSng(txtQtà.Text)
        End If

        ' Si controlla la validita' della data di produzione
        If txtDataProdLotto.Text = "  /  /" Then
            strDataProduzione = Nothing
        Else
            If VerificaInserimentoData(txtDataProdLotto.Text) Then
                strDataProduzione = Trim(txtDataProdLotto.Text)
            Else
                MessageBox.Show("Data di Produzione Lotto errata", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataProdLotto.Focus()
                Exit Sub
            End If
        End If

        If intIDTipologiaArt = 2 Then 'se e' un lotto 


            ' Opening the list does not continue the save: the user must pick a lot and press the
            ' button again.
            If (Val(txtIDFornitore.Text) = 0 And Val(txtIDFornitoreRif.Text) = 0) Then
                MessageBox.Show("Selezionare Lotto/Seriale Caricato.")
                btnApriElencoSerialiLotti.PerformClick()
                Exit Sub
            End If
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBox.Show("Lotto Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLottoSeriale.Focus()
                Exit Sub
            End If

            ' Even if the blank mask passes VerificaInserimentoData, it becomes Nothing and the
            ' length check below rejects it, so a lot always needs an expiry date.
            If VerificaInserimentoData(txtDataScadenza.Text) Then 'Si controlla la validita' della data di scadenza
                If txtDataScadenza.Text = "  /  /" Then
                    strDataScadenza = Nothing
                Else
                    strDataScadenza = Trim(txtDataScadenza.Text)
                End If
                If Len2(strDataScadenza) = 0 Then
                    MessageBox.Show("Data Scadenza mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDataScadenza.Focus()
                    Exit Sub
                End If
            Else
                MessageBox.Show("Data Scadenza errata", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataScadenza.Focus()
                Exit Sub
            End If

            ' The summary shown for confirmation lists the quantity, article, warehouse, lot and
            ' both dates.
            strDescOperazione = "QUANTITA': " & dblQtà & vbCrLf &
                                "DESCRIZIONE: " & Trim(txtDescrArticolo.Text) & vbCrLf &
                                "MAGAZZINO: " & Trim(cmbMagazzino.Text) & vbCrLf &
                                "LOTTO: " & Trim(txtLottoSeriale.Text) & vbCrLf &
                                "DATA SCAD.: " & Trim(txtDataScadenza.Text) & vbCrLf &
                                "DATA PRODUZIONE: " & Trim(strDataProduzione) & vbCrLf & vbCrLf &
                                "Confermi?"

        ElseIf intIDTipologiaArt = 3 Then ' seriali in ingresso 
            If (Val(txtIDFornitore.Text) = 0 And Val(txtIDFornitoreRif.Text) = 0) Then
                MessageBox.Show("Selezionare Lotto/Seriale Caricato.")
                btnApriElencoSerialiLotti.PerformClick()
                Exit Sub
            End If
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBox.Show("Numero Seriale Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLottoSeriale.Focus()
                Exit Sub
            End If
            ' A serial is a single unit, so only quantities above 1 are rejected here; for
            ' example, 2 stops the save and 1 goes on.
            If dblQtà > 1 Then
                MessageBox.Show("Seriali caricati più di una volta " & vbCrLf & "La qtà non può essere superiore a 1", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtQtà.Focus()
                Exit Sub
            End If

            strDescOperazione = "QUANTITA': " & dblQtà & vbCrLf &
                                 "DESCRIZIONE: " & Trim(txtDescrArticolo.Text) & vbCrLf &
                                 "MAGAZZINO: " & Trim(cmbMagazzino.Text) & vbCrLf &
                                 "N° SERIALE: " & Trim(txtLottoSeriale.Text) & vbCrLf & vbCrLf &
                                 "Confermi?"
        ElseIf intIDTipologiaArt = ENUM_TIPOARTICOLO.Manodopera Then 'Servizio non deve essere movimentato a magazzino
            strDescOperazione = "Articolo / Servizio senza il supporto del magazzino " & vbCrLf & vbCrLf & "non può essere movimentato!"

        Else

            strDescOperazione = "QUANTITA': " & dblQtà & vbCrLf &
                                "DESCRIZIONE: " & Trim(txtDescrArticolo.Text) & vbCrLf &
                                "MAGAZZINO: " & Trim(cmbMagazzino.Text) & vbCrLf & vbCrLf &
                                "Confermi?"
        End If

        ' richiesta di conferma operazione di scarico
        If intIDTipologiaArt <> ENUM_TIPOARTICOLO.Manodopera Then
            ' Answering No leaves everything untouched, because no step before this one writes
            ' anything.
            If MessageBox.Show(strDescOperazione, "Operazione di Scarico", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        Else 'Non puo' essere operato il carico a magazzino per servizi.
            MessageBox.Show(strDescOperazione, "Operazione di Scarico", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' ------------------ Definizione delle variabili -------------------------------
        Dim datDataOdierna As Date = CDate(dteDataOperazione.Value.ToShortDateString)
        Dim intAnnoDaIns As Integer
        Dim intIDCategoriaDaIns As Integer                      ' ID dell'ategoria 
        Dim intIDCategoriaDaRic As Integer
        Dim strCategoria, strCategoriaProdotto As String

        'DATI RIFERITI AL PRODOTTO / ARTICOLO in magazzino
        Dim intIDArticoloDaIns, intIDCodiceIvaDaIns As Integer
        Dim strCodiceArtDaIns, strDescrizioneArtDaIns As String
        Dim decAliquotaIvaDaIns As Decimal

        'DATI RIFERITI AL PRODOTTO / ARTICOLO
        Dim dblQtàcaricoDaIns, dblQtàScaricoDaIns, dblValoreCaricoDaIns, dblValoreScaricoDaIns As Single
        Dim dblDispMerceDaIns As Single
        Dim decPrezzoUSingle As Decimal


        'dati riferiti all'assegnazione al PV
        Dim intCaricoAssegnazDaIns As Integer
        Dim intScaricoAssegnazDaIns As Integer
        Dim intIDPuntoVenditaDaIns As Integer

        Dim strDocRifDaIns As String
        Dim intQtàAssegnDaIns, dblQtàReso As Integer
        Dim OrdLavRifDaIns, OrdConsRifDaIns, OrdViaggRifDaIns As Integer

        Dim strLottoDaIns As String
        Dim datDataProdLottoDaIns, datDataScadLottoDaIns As Date?
        Dim strDescOpMagazzinoDaIns As String
        Dim intIDMagazzinoDaIns As Integer
        Dim intIDUtenteAggiornamento As Integer


        Dim intIDNominativo As Integer
        ' This local hides the class field of the same name; its value comes from the database at
        ' intIDTipoContatto below, not from the client/supplier option.
        Dim intIDTipoContatto As Integer
        Dim strNominativo As String

        Dim intIDFornitore As Integer
        Dim intIDOperazione, intIDcontabilita As Integer
        Dim strOperazioneDaIns, strTipologiaContoDaIns, strNumDocDaIns, strFornitore As String

        ' ---------------------------- Inizio logica dell'evento --------------------------

        'Contabilita
        If txtIDNominativo.Text <> Nothing Then
            ' For VB strings, "" compares equal to Nothing, so an empty box goes to the Else
            ' branch and gives ID 0.
            intIDNominativo = CInt(txtIDNominativo.Text)
            strNominativo = Trim(txtNominativo.Text)
        Else
            intIDNominativo = 0
            strNominativo = ""
        End If

        ' When no contact is chosen, the contact type is 0 and no lookup is made.
        If intIDNominativo = 0 Then intIDTipoContatto = 0 Else intIDTipoContatto = SQL_RicavaTipoContatto(intIDNominativo)

        'MAGAZZINO
        If Len2(txtFornitoreRif.Text) = 0 Then ' CALCOLO FORNITIRE O PARTNER DI RIF X process list
            strFornitore = txtFornitore.Text
            If Len2(txtIDFornitore.Text) = 0 Then
                intIDFornitore = 0
            Else
                intIDFornitore = CInt(txtIDFornitore.Text)
            End If
        Else
            strFornitore = Trim(txtFornitoreRif.Text)
            If Len2(txtIDFornitoreRif.Text) = 0 Then
                intIDFornitore = 0
            Else
                intIDFornitore = CInt(txtIDFornitoreRif.Text)
            End If
        End If

        intIDArticoloDaIns = CInt(txtIDArticolo.Text)
        strCodiceArtDaIns = Trim(txtCodArticolo.Text) ' ha come controllo la presenza dell'articolo in magazzino
        '---------------------------------------------------------
        dblQtàcaricoDaIns = 0
        ' Outgoing movement: the load quantity and value stay 0 and the typed quantity goes in the
        ' unload column.
        dblQtàScaricoDaIns = CSng(txtQtà.Text)
        ' txtPrz4Dec is written only by txtPrezzoUIvato_LostFocus, so the price saved is the one
        ' worked out the last time the gross price box was left.
        decPrezzoUSingle = CDec(txtPrz4Dec.Text) ' il prezzo e' senza IVA
        strOperazioneDaIns = "Scarico Merce in Magazzino"
        intAnnoDaIns = datDataOdierna.Year


        dblValoreCaricoDaIns = 0
        intScaricoAssegnazDaIns = 0
        intCaricoAssegnazDaIns = 0
        intIDPuntoVenditaDaIns = 0
        intQtàAssegnDaIns = 0

        ' The same SelectedValue that was checked earlier is now used as the warehouse key for the
        ' insert and for the refresh.
        intIDMagazzinoDaIns = CInt(cmbMagazzino.SelectedValue)

        intIDUtenteAggiornamento = intIDUtenteConnesso ' intIDUtenteAggiornamento era valorizzata a 0 // le AggiornamentoGiacenzaInTabArticoli(intIDArticoloDaIns) vengono fatte nella modale unica. Modificare le operazioni di inserimento e scarico separate
        intIDcontabilita = CInt(cmbTipoConto.SelectedValue)
        ' The account type's description is read from the database so that it can be stored
        ' alongside its ID.
        strTipologiaContoDaIns = SQL_RicavaTipologiaConto(intIDcontabilita)

        ' ottengo i valori dell'articolo in magazzino x movimentare
        Dim tabData_Articolo As DataSet = SQL_DSArticoli("AND IDArticolo = '" & CStr(intIDArticolo) & "' ")

        ' With one matching row, its values are taken. With several, the last row wins. With none,
        ' the category and VAT values stay 0 or Nothing.
        For cont As Integer = 0 To tabData_Articolo.Tables(0).Rows.Count - 1
            intIDCategoriaDaRic = CInt(tabData_Articolo.Tables(0).Rows(cont).Item("IDcategorie"))
            ' A category ID that no longer exists is stored as 0 with an empty name instead of the
            ' stale ID.
            If SQL_VerifEsistenzaCategoria(intIDCategoriaDaRic) = False Then
                intIDCategoriaDaRic = 0
                strCategoria = ""
            Else
                strCategoria = SQL_RicavacategoriaXID(intIDCategoriaDaRic)
            End If

            ' The article's own description goes into strCategoriaProdotto, and that is the
            ' description passed to the movement.
            strCategoriaProdotto = CStr(tabData_Articolo.Tables(0).Rows(cont).Item("Descrizione"))

            intIDCodiceIvaDaIns = CInt(tabData_Articolo.Tables(0).Rows(cont).Item("IDCodiceIva"))
            decAliquotaIvaDaIns = SQL_RicavaAliqIva(intIDCodiceIvaDaIns)
        Next

        strLottoDaIns = Trim(txtLottoSeriale.Text)
        ' The warehouse's display text is stored with the movement as well as its ID.
        strDescOpMagazzinoDaIns = cmbMagazzino.Text
        OrdLavRifDaIns = 0
        OrdConsRifDaIns = 0
        OrdViaggRifDaIns = 0
        strDocRifDaIns = ""
        strNumDocDaIns = ""

        Dim strNoteDaIns As String = Trim(txtNote.Text)

        ' This form never marks an unload as to be invoiced.
        Dim chkDaFatturare As Boolean = False

        ' strDataScadenza is assigned only in the lot branch, so for other types the nullable
        ' dates stay Nothing and no dates are sent.
        If Len2(strDataScadenza) > 0 Then datDataScadLottoDaIns = CDate(strDataScadenza)
        If Len2(strDataProduzione) > 0 Then datDataProdLottoDaIns = CDate(strDataProduzione)

        ' The literal "SCARICO" and the zero quantity loaded mark this row as an outgoing
        ' movement. The zeros and Nothings in the middle leave the order, transfer and lot-price
        ' fields of the insert empty.
        SQL_InserisciMovimentiInMagazzino(datDataOdierna, intIDCategoriaDaRic, strCategoria, intIDArticoloDaIns, strCodiceArtDaIns, strCategoriaProdotto, intIDNominativo, strNominativo, dblQtàcaricoDaIns, dblQtàScaricoDaIns, decPrezzoUSingle, strOperazioneDaIns, intAnnoDaIns, dblValoreCaricoDaIns, intScaricoAssegnazDaIns, intCaricoAssegnazDaIns, intIDPuntoVenditaDaIns, intQtàAssegnDaIns, intIDMagazzinoDaIns, intIDUtenteAggiornamento, intIDCodiceIvaDaIns, decAliquotaIvaDaIns, intIDcontabilita, "SCARICO", strLottoDaIns, datDataScadLottoDaIns, intIDTipologiaArt, 0, 0, 0, 0, Nothing, Nothing, 0, strDescOpMagazzinoDaIns, intIDTipoContatto, strTipologiaContoDaIns, OrdLavRifDaIns, OrdConsRifDaIns, OrdViaggRifDaIns, strDocRifDaIns, strNumDocDaIns, intIDFornitore, strFornitore, datDataProdLottoDaIns, False, strNoteDaIns, 0, 0, chkDaFatturare, 0)
        ' The stock update and the warehouse refresh receive only IDs and run after the insert, so
        ' they work from what is stored, not from the form's values.
        SQL_AggiornaGiacenzaInTabArticoli(intIDArticoloDaIns)
        AggiornaSituazionaMagazzino(intIDMagazzinoDaIns)
        MessageBox.Show("Operazione di Scarico Effettuata ", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


#End Region

#Region "Controlli di inserimento Qtà/Prezzi"

    ''' <summary>
    ''' Accepts only digits 0–9 (ASCII 48–57), Backspace (8), Ctrl-X (24), "." and ",". Any other
    ''' key is turned into Chr(0) instead of the typed character. A minus sign is refused here,
    ''' unlike in the price box.
    ''' </summary>
    Private Sub txtQtà_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtà.KeyPress
        Dim tastopremuto As Short = Asc(e.KeyChar)
        '+ verifica della pressione di tasti validi 
        'tastopremuto = 8 è il Backspace 
        'tastopremuto = 24 sarebbe CTRL-X 
        If ((tastopremuto < 48 And tastopremuto <> 24 And tastopremuto <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",")) Then
            tastopremuto = 0
        ElseIf tastopremuto > 57 Then
            tastopremuto = 0
        End If
        ' "." is rewritten as "," (ASCII 44), so one decimal separator is stored whatever key was
        ' used.
        If e.KeyChar = "." Then
            tastopremuto = 44
        End If
        ' impedisce tasti . o , in prima posizione 
        If txtQtà.TextLength = 0 And tastopremuto = 44 Then
            tastopremuto = 0
        End If
        ' impedisce tasti . o , in presente dopo altra 
        If tastopremuto = 44 And txtQtà.Text.IndexOf(",") >= 0 Then
            ' se dopo un un carattere .o.,., e' un . o una . viene azzerato 
            tastopremuto = 0
        End If
        e.KeyChar = Chr(tastopremuto)
    End Sub
    ''' <summary>
    ''' Choosing a date in the picker overwrites the masked box. Typing in the masked box does not
    ''' move the picker.
    ''' </summary>
    Private Sub dteDataProd_ValueChanged(sender As Object, e As EventArgs) Handles dteDataProd.ValueChanged
        txtDataProdLotto.Text = dteDataProd.Text
    End Sub

    ''' <summary>
    ''' Each field is tinted yellow while it has focus and turns white again when focus leaves; the
    ''' same pair of handlers is repeated for the other boxes.
    ''' </summary>
    Private Sub txtDataProdLotto_GotFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.GotFocus
        YellowColor(txtDataProdLotto)
    End Sub

    Private Sub txtDataProdLotto_LostFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.LostFocus
        WhiteColor(txtDataProdLotto)
    End Sub

    Private Sub dteDataScad_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScad.ValueChanged
        txtDataScadenza.Text = dteDataScad.Text
    End Sub
    Private Sub txtDataScadenza_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.GotFocus
        YellowColor(txtDataScadenza)
    End Sub

    Private Sub txtDataScadenza_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.LostFocus
        WhiteColor(txtDataScadenza)
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub

    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Opens the lot or serial list only for types 2 and 3; for any other type the button does
    ''' nothing. The article's description is passed along with its ID.
    ''' </summary>
    Private Sub btnApriElencoSerialiLotti_Click(sender As Object, e As EventArgs) Handles btnApriElencoSerialiLotti.Click

        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBox.Show("Registrare o caricare prima l'articolo!")
            Exit Sub
        End If

        Dim intSerialeLottoDaAperaDa As String
        Dim intIDArticoloArt As Integer

        intIDArticoloArt = CInt(txtIDArticolo.Text)
        intSerialeLottoDaAperaDa = Trim(txtDescrArticolo.Text)

        If intIDTipologiaArt = 2 Then 'serializzato = 3 / lotti =2  // 

            visElencoSerialiLotto(Me, intIDArticoloArt, intIDTipologiaArt, 0, intSerialeLottoDaAperaDa)

        ElseIf intIDTipologiaArt = 3 Then

            visElencoSerialiLotto(Me, intIDArticoloArt, intIDTipologiaArt, 0, intSerialeLottoDaAperaDa)

        End If

    End Sub

    Private Sub txtPrezzoUIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoUIvato.GotFocus
        YellowColor(txtPrezzoUIvato)
    End Sub

    ''' <summary>
    ''' Normalises the typed gross price and derives the net price from it with the selected VAT
    ''' code. The same net value is written twice: rounded to SQL_intNumDecPrz decimals for display
    ''' and to four decimals in txtPrz4Dec for saving.
    ''' </summary>
    Private Sub txtPrezzoUIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoUIvato.LostFocus
        Dim decPrezzoUIvato As Decimal
        Dim intCodiceIvaDaPassare As Integer

        WhiteColor(txtPrezzoUIvato)

        If InStr(txtPrezzoUIvato.Text, ",") = 0 And Len(txtPrezzoUIvato.Text) - InStrRev(txtPrezzoUIvato.Text, ".") <> 3 Then txtPrezzoUIvato.Text = txtPrezzoUIvato.Text.Replace(".", ",")

        If Len2(txtPrezzoUIvato.Text) = 0 Then
            decPrezzoUIvato = 0
        Else
            ' Text that CDec cannot read, such as a lone "," or "-", is treated as 0 just like an empty box.
            If Not IsNumeric(txtPrezzoUIvato.Text) Then
                decPrezzoUIvato = 0
            Else
                decPrezzoUIvato = CDec(txtPrezzoUIvato.Text)
            End If
        End If
        intCodiceIvaDaPassare = CInt(cmbCodiceIVA.SelectedValue)

        ' The gross box is rewritten in its formatted form, so a bare "10" is shown with
        ' SQL_intNumDecPrz decimals.
        txtPrezzoUIvato.Text = FormatNumber(decPrezzoUIvato, SQL_intNumDecPrz)
        txtPrezzoU.Text = FormatNumber(scorporoIVA(decPrezzoUIvato, intCodiceIvaDaPassare), SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(decPrezzoUIvato, intCodiceIvaDaPassare), 4)

    End Sub

    ''' <summary>
    ''' Same key filter as txtQtà_KeyPress, except that "-" is also let through, so a negative price
    ''' can be typed.
    ''' </summary>
    Private Sub txtPrezzoUIvato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrezzoUIvato.KeyPress
        Dim tastopremuto As Short = Asc(e.KeyChar)
        '+ verifica della pressione di tasti validi 
        'tastopremuto = 8 è il Backspace 
        'tastopremuto = 24 sarebbe CTRL-X 
        If ((tastopremuto < 48 And tastopremuto <> 24 And tastopremuto <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") And (e.KeyChar <> "-")) Then
            tastopremuto = 0
        ElseIf tastopremuto > 57 Then
            tastopremuto = 0
        End If
        If e.KeyChar = "." Then
            tastopremuto = 44
        End If
        ' impedisce tasti . o , in prima posizione 
        If txtPrezzoUIvato.TextLength = 0 And tastopremuto = 44 Then
            tastopremuto = 0
        End If
        ' impedisce tasti . o , in presente dopo altra 
        If tastopremuto = 44 And txtPrezzoUIvato.Text.IndexOf(",") >= 0 Then
            ' se dopo un un carattere .o.,., e' un . o una . viene azzerato 
            tastopremuto = 0
        End If
        e.KeyChar = Chr(tastopremuto)
    End Sub
    ''' <summary>
    ''' The current VAT text is saved before the code list opens and the combo is refilled, so it
    ''' can be put back when nothing is picked. intElementoSel is reset first, so a leftover value
    ''' from an earlier lookup is not taken as a choice.
    ''' </summary>
    Private Sub btnDescIVA_Click(sender As Object, e As EventArgs) Handles btnDescIVA.Click
        Try
            intElementoSel = 0
            Dim strCodIVADaLasciare As String = cmbCodiceIVA.Text
            visCodiciIva(Me)

            PopolaCmbIva()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strCodIVADaLasciare) = 0 Then
                    cmbCodiceIVA.Text = Nothing
                Else
                    cmbCodiceIVA.Text = strCodIVADaLasciare
                End If
            Else
                cmbCodiceIVA.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
            ' errore di apertura form ulteriormente gestito 
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Recomputes only the gross price from the net box when the VAT code changes. txtPrz4Dec, the
    ''' value saved, is refreshed only when txtPrezzoUIvato loses focus. An empty or non-numeric net
    ''' price makes CSng throw, and the exception is swallowed, leaving the gross box as it was.
    ''' </summary>
    Private Sub cmbCodiceIVA_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCodiceIVA.SelectionChangeCommitted
        Try
            Dim intIDcodicelvaScelto As Integer
            If (Len2(cmbCodiceIVA.Text) = 0) Then
                intIDcodicelvaScelto = 0
            Else
                intIDcodicelvaScelto = CInt(cmbCodiceIVA.SelectedValue)
                Dim AliquotaIVA As Decimal = SQL_RicavaAliqIva(intIDcodicelvaScelto)
            End If
            Dim prezzo As Single
            prezzo = CSng(txtPrezzoU.Text)
            txtPrezzoUIvato.Text = FormatNumber(CalcoloIVA(prezzo, intIDcodicelvaScelto), SQL_intNumDecPrz)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtNote_GotFocus(sender As Object, e As EventArgs) Handles txtNote.GotFocus
        YellowColor(txtNote)
    End Sub

    Private Sub txtNote_LostFocus(sender As Object, e As EventArgs) Handles txtNote.LostFocus
        WhiteColor(txtNote)
    End Sub

    Private Sub txtNominativo_GotFocus(sender As Object, e As EventArgs) Handles txtNominativo.GotFocus
        YellowColor(txtNominativo)
    End Sub

    Private Sub txtNominativo_LostFocus(sender As Object, e As EventArgs) Handles txtNominativo.LostFocus
        WhiteColor(txtNominativo)
    End Sub

#Region "INTERAZIONE CON DLG ARTICOLI / AZIENDA"

    ''' <summary>
    ''' Reloads the article whose ID is already in txtIDArticolo and keeps the field in step with
    ''' it. CInt guarantees the filter below contains only digits.
    ''' </summary>
    Sub RicercaArt()
        intIDArticolo = CInt(txtIDArticolo.Text)

        Dim condizioneultcategoria As String = "AND IDArticolo = '" & CStr(intIDArticolo) & "' "
        SelezionaArticolo(SQL_DSArticoli(condizioneultcategoria))
    End Sub
    ''' <summary>
    ''' After the article list returns, 0 in intElementoSel means nothing was picked and the typed
    ''' description is kept. Otherwise, both the text box and the field take the chosen ID before
    ''' the article is loaded.
    ''' </summary>
    Private Sub btnRicercaArt_Click_1(sender As Object, e As EventArgs) Handles btnRicercaArt.Click
        intElementoSel = 0
        visElencoArticoli_Small(Me, 0, Nothing, Nothing, 0)
        Dim CodiceDaLasciare As String = Trim(txtDescrArticolo.Text)

        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If Len2(CodiceDaLasciare) = 0 Then
                txtDescrArticolo.Text = Nothing
            Else
                txtDescrArticolo.Text = CodiceDaLasciare
            End If

        Else
            txtIDArticolo.Text = intElementoSel
            intIDArticolo = intElementoSel

            Dim condizioneultcategoria As String = "AND IDArticolo = '" & CStr(intIDArticolo) & "' "
            SelezionaArticolo(SQL_DSArticoli(condizioneultcategoria))
        End If
    End Sub

    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        VisualizzaFormDlgArticoli(Nothing)
        txtDescrArticolo.Focus()
    End Sub
    ''' <summary>
    ''' The lookup dialogs are placed under their text box when they open and are not tied to this
    ''' form's position, so moving the form closes them. At most one is closed per Move event.
    ''' </summary>
    Private Sub Scarica_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        ElseIf VerificaFormAperto("dlgArticoli") = True Then
            ChiusuraForm_PerNome("dlgArticoli")
        End If
    End Sub

    ''' <summary>
    ''' The option button sets the contact type (1 for client, 2 otherwise) that filters the list.
    ''' On a choice, the display name is read again from ANAGRAFICA by ID and trimmed.
    ''' </summary>
    Private Sub btnNominativo_Click(sender As Object, e As EventArgs) Handles btnNominativo.Click
        Try
            intElementoSel = 0

            If opzCliente.Checked = True Then
                intIDTipoContatto = 1
            Else
                intIDTipoContatto = 2
            End If
            visElencoNominativiPerDoc(Me, 0, intIDTipoContatto)

            Dim stringaDaLasciare As String = Trim(txtNominativo.Text)

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(stringaDaLasciare) = 0 Then
                    txtNominativo.Text = Nothing
                Else
                    txtNominativo.Text = stringaDaLasciare
                End If
            Else
                txtIDNominativo.Text = intElementoSel
                stringaDaLasciare = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                txtNominativo.Text = Trim(stringaDaLasciare)
            End If
        Catch ex As Exception
            ' errore di apertura form ulteriormente gestito 
        End Try
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca()
    End Sub
    ''' <summary>
    ''' Opens the contact dialog only if none is open yet, so repeated keystrokes do not stack
    ''' dialogs; intElementoSel is cleared for the new choice.
    ''' </summary>
    Sub ApriDLgRicerca(Optional strCarattere As String = Nothing)
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub
    ''' <summary>
    ''' Opens a non-modal contact dialog directly under txtNominativo, as wide as the box and 300
    ''' pixels high, owned by this form so that it stays in front. The method returns before any
    ''' choice is made.
    ''' </summary>
    Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim frmDlgAnagrafica As New dlgAnagrafica

        Dim intTipoDestinatario As Integer = 0
        frmDlgAnagrafica.txtCercaXRagSociale.Text = strCarattere
        ' The typed character seeds the search box and the caret goes after it, so further typing
        ' carries on from there.
        frmDlgAnagrafica.txtCercaXRagSociale.SelectionStart = frmDlgAnagrafica.txtCercaXRagSociale.Text.Length

        ' Despite the variable names, the first value is the X and the second the Y coordinate,
        ' which matches the argument order of New Point.
        Dim strXCAseY As String = Recuperacoordinate_Oggetto(txtNominativo, "X")
        Dim strXCAseX As String = Recuperacoordinate_Oggetto(txtNominativo, "Y")
        Dim intDimX As Integer = txtNominativo.Width

        frmDlgAnagrafica.ClientSize = New Size(intDimX, 300)
        frmDlgAnagrafica.Owner = Me ' il parent del from in alto
        frmDlgAnagrafica.Location = New Point(strXCAseY, strXCAseX)

        If opzCliente.Checked = True Then
            intIDTipoContatto = 1
        Else
            intIDTipoContatto = 2
        End If
        frmDlgAnagrafica.Visualizza(Me, intTipoDestinatario, intIDTipoContatto, "Rag Sociale")
        frmDlgAnagrafica.Show()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Backspace empties the article and resets the whole form through PulisciCampi. Numeric keypad
    ''' keys 96–105 are shifted down by 48 to the characters "0"–"9". Any other key opens the
    ''' article dialog seeded with the character its key code maps to; letter keys give capital
    ''' letters.
    ''' </summary>
    Private Sub txtDescrArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrArticolo.KeyDown
        Select Case e.KeyCode
            Case Keys.Back ' se cancella elimino anche la descr in txtdescrartic
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = 0
                PulisciCampi()
            Case 96 To 105
                VisualizzaFormDlgArticoli(Convert.ToChar(e.KeyCode - 48))
            Case Else
                VisualizzaFormDlgArticoli(Convert.ToChar(e.KeyCode))
        End Select
    End Sub
    ''' <summary>
    ''' Places the article dialog under txtDescrArticolo with the box's width and a height of 300,
    ''' seeds its search field with the typed character and shows it without waiting.
    ''' </summary>
    Sub VisualizzaFormDlgArticoli(strCarattere As String)

        Dim strXCAseY As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "X")
        Dim strXCAseX As String = Recuperacoordinate_Oggetto(txtDescrArticolo, "Y")
        Dim intDimX As Integer = txtDescrArticolo.Width

        Dim frmDlgArticoli As New dlgArticoli
        frmDlgArticoli.Owner = Me ' il parent del from in alto
        frmDlgArticoli.Location = New Point(strXCAseY, strXCAseX) ' imposto il punto d'apertura sullo schermo form alto aperto

        frmDlgArticoli.ClientSize = New Size(intDimX, 300)
        frmDlgArticoli.txtCercaXDescr.Text = strCarattere
        frmDlgArticoli.txtCercaXDescr.SelectionStart = frmDlgArticoli.txtCercaXDescr.Text.Length
        frmDlgArticoli.Visualizza(Me, 0, 1, "", "Descrizione")
        frmDlgArticoli.Show()
    End Sub
    ''' <summary>
    ''' Backspace clears the contact and writes ID "0", which btnScarica_Click treats as no contact.
    ''' Down opens the dialog seeded with the box's text, or with no seed on an empty box. Other keys
    ''' open it seeded with the key's character, and only while no contact dialog is already open.
    ''' </summary>
    Private Sub txtNominativo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominativo.KeyDown
        Select Case e.KeyCode
            Case Keys.Back ' se cancella elimino anche la descr in txtdescrartic 
                txtNominativo.Text = Nothing
                txtIDNominativo.Text = 0
            Case Keys.Down
                If Len2(txtNominativo.Text) = 0 Then
                    ApriDLgRicerca()
                Else
                    ApriDLgRicerca(Trim(txtNominativo.Text))
                End If
            Case Else
                ApriDLgRicerca(Convert.ToChar(e.KeyCode))
        End Select
    End Sub

#End Region

End Class
