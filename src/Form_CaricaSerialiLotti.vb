''' <summary>
''' Collects a lot or serial number, quantity, expiry and production dates and a warehouse for one
''' item, checks them, and hands the line to the form that opened it. One of two initialisers must
''' run before the dialog is used. InizializzaForm prepares a document line and may be followed by
''' IdentificaRigaDatagrid to target an existing grid row. InizializzaFormPerSeriale attaches a
''' serial to an existing stock movement. AggiungiAlDoc reads the fields these set and dispatches by
''' document type to the owner form, or updates the movement and clones a remainder row through
''' CreaNuovoMovimento. Hidden supplier and stock text boxes are read here but only cleared, never
''' filled, by this class.
''' </summary>
Public Class Form_CaricaSerialiLotti
    Dim intID_Art As Integer
    Dim intID_TipologiaArt As Integer
    Dim intID_TipoDoc As Integer
    Dim intID_Mag As Integer
    Dim strDescrizioneArt As String
    ''' <summary>
    ''' Stock movement row id, set only by InizializzaFormPerSeriale; the document type 0 branch of
    ''' AggiungiAlDoc updates this row and clones it for any remainder.
    ''' </summary>
    Dim idmovimento As Integer
    Dim idassemblato As Integer
    ''' <summary>
    ''' Grid row index in the owner form, paired with bit_insSuRiga below; both are meaningful only
    ''' after IdentificaRigaDatagrid has run.
    ''' </summary>
    Dim numRigaDatagrid As Integer
    ''' <summary>
    ''' When True, AggiungiAlDoc writes into the row numRigaDatagrid instead of adding or merging a
    ''' new line. InizializzaForm resets it to False, so IdentificaRigaDatagrid must be called after
    ''' InizializzaForm or the row target is lost.
    ''' </summary>
    Dim bit_insSuRiga As Boolean
    ''' <summary>
    ''' Quantity of the document line at initialisation, mirrored into the hidden txtQtaOrigine that
    ''' later caps or compares the entered quantity.
    ''' </summary>
    Dim valQtaRigaDoc As Single
    Dim bitVisTuttiIMOvimenti As Boolean = False
    ''' <summary>
    ''' Runs each time the form comes to the front, for example after the lot/serial list closes, so
    ''' typing or scanning always lands in the lot field.
    ''' </summary>
    Private Sub Form_CaricaSerialiLotti_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtLottoSeriale.Focus()
    End Sub

    ''' <summary>
    ''' Clears the hidden stock value so a later showing of the same instance does not compare the
    ''' new quantity against a previous lot's stock.
    ''' </summary>
    Private Sub Form_CaricaSerialiLotti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        txtGiacenzaLottoSeriale.Text = Nothing
    End Sub

    Private Sub Form_CaricaSerialiLotti_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = IconaProgramma()
        txtLottoSeriale.Focus()
    End Sub

    ''' <summary>
    ''' Must follow InizializzaForm, which sets bit_insSuRiga back to False.
    ''' </summary>
    Public Sub IdentificaRigaDatagrid(numRiga As Integer)
        numRigaDatagrid = numRiga
        bit_insSuRiga = True
    End Sub

    ''' <summary>
    ''' The combo is filled first so that setting SelectedValue below can match a bound row. Owner
    ''' is set here because AggiungiAlDoc casts Owner to a concrete form type for every document
    ''' type.
    ''' </summary>
    Public Sub InizializzaForm(ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer, ByVal qta As Single, ByVal frm As Form)
        PopolaCmbMagazzino()
        Me.Owner = frm
        bit_insSuRiga = False
        intID_Art = intIDart
        intID_TipologiaArt = intIDTipologiaArt
        intID_TipoDoc = intIDTipoDoc
        intID_Mag = intIDMag
        cmbMagazzino.SelectedValue = intID_Mag
        txtIDArticolo.Text = intID_Art

        ' Both text boxes receive the Single through VB's implicit conversion, so the shown text
        ' follows the current culture's decimal separator.
        txtQta.Text = qta
        valQtaRigaDoc = qta

        txtQtaOrigine.Text = valQtaRigaDoc

        ' The supplier fields are cleared so AggiungiAlDoc's picker check starts from empty for
        ' each new line.
        txtIDFornitore.Text = Nothing
        txtFornitore.Text = Nothing

        txtIDFornitoreRif.Text = Nothing
        txtFornitoreRif.Text = Nothing

        Dim StrDescrizioneArticolo As String = SQL_RicavaDescrizArt(intIDart)
        lblDescrArticolo.Text = Trim(StrDescrizioneArticolo)
        strDescrizioneArt = Trim(StrDescrizioneArticolo)

        txtIDTipologiaArt.Text = intID_TipologiaArt

        ' Only document types 10, 11 and 15 let the user type a lot and its dates. For the others,
        ' values must come from the list, and AggiungiAlDoc enforces this by requiring both
        ' supplier fields for every type except 10, 11, 15 and 17.
        If intIDTipoDoc <> 10 And intIDTipoDoc <> 11 And intIDTipoDoc <> 15 Then
            txtLottoSeriale.Enabled = False
            txtDataScadenza.Enabled = False
            txtDataProdLotto.Enabled = False
            dteDataScad.Enabled = False
            dteDataProd.Enabled = False
        Else
            txtLottoSeriale.Enabled = True
            txtDataScadenza.Enabled = True
            dteDataScad.Enabled = True
            dteDataProd.Enabled = True
            txtDataProdLotto.Enabled = True
        End If

        ' Typology 2 gets the lot label. Typology 3 gets the serial label and loses both dates,
        ' overriding the enabling above, so serial lines always carry no expiry or production
        ' date.
        If intIDTipologiaArt = 2 Then
            lblNumSerLotto.Text = "Codice Lotto"
        ElseIf intIDTipologiaArt = 3 Then
            lblNumSerLotto.Text = "Numero Seriale"
            txtDataScadenza.Enabled = False
            dteDataScad.Enabled = False
            dteDataProd.Enabled = False
            txtDataProdLotto.Enabled = False
        End If

        txtLottoSeriale.Focus()

    End Sub

    ''' <summary>
    ''' The picker only mirrors its text into the masked box; AggiungiAlDoc reads the masked box,
    ''' not the picker.
    ''' </summary>
    Private Sub dteDataProd_ValueChanged(sender As Object, e As EventArgs) Handles dteDataProd.ValueChanged
        txtDataProdLotto.Text = dteDataProd.Text
    End Sub

    Private Sub txtDataProdLotto_GotFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.GotFocus
        YellowColor(txtDataProdLotto)
    End Sub

    Private Sub txtDataProdLotto_LostFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.LostFocus
        WhiteColor(txtDataProdLotto)
    End Sub

    ''' <summary>
    ''' Same mirroring for the expiry date.
    ''' </summary>
    Private Sub dteDataScad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteDataScad.ValueChanged
        txtDataScadenza.Text = dteDataScad.Text()
    End Sub

    Private Sub txtDataScadenza_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataScadenza.GotFocus
        YellowColor(txtDataScadenza)
    End Sub

    Private Sub txtDataScadenza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataScadenza.LostFocus
        WhiteColor(txtDataScadenza)
    End Sub

    Private Sub txtQta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.GotFocus
        YellowColor(txtQta)
    End Sub

    ''' <summary>
    ''' Normalises the quantity on leaving the field. Empty text becomes FormatNumber(1). Numeric
    ''' text is re-rendered through Single, and text that CSng cannot parse, such as "abc", throws
    ''' and is also reset to FormatNumber(1).
    ''' </summary>
    Private Sub txtQta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.LostFocus
        WhiteColor(txtQta)
        Try
            If Len2(txtQta.Text) = 0 Then
                txtQta.Text = FormatNumber(1)
            Else
                Dim numero As Single = CSng(txtQta.Text)
                txtQta.Text = numero
            End If
        Catch eEccezione As Exception
            txtQta.Text = FormatNumber(1)
        End Try
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub

    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Keystroke filter for the quantity. Digits, backspace (8), code 24, "." and "," pass;
    ''' everything else becomes character 0. A "." is turned into a comma. A comma is refused as the
    ''' first character or when a comma already sits after position 0. Example: typing 1 . 5 yields
    ''' "1,5", and a further "." is dropped.
    ''' </summary>
    Private Sub txtQta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQta.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And
                KeyAscii <> 8 And e.KeyChar <> "." And
                e.KeyChar <> "," Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If
        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        If txtQta.TextLength = 0 And KeyAscii = 44 Then
            KeyAscii = 0
        End If
        If KeyAscii = 44 And txtQta.Text.IndexOf(",") > 0 Then
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
    End Sub

    Private Sub btnAggiungiAlDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiAlDoc.Click
        AggiungiAlDoc()
    End Sub

    ''' <summary>
    ''' The single submit path, used by the Add button and by the barcode Enter handler. It
    ''' validates in a fixed order: picker selection, quantity, stock, production date, then lot or
    ''' serial rules. Each failure focuses the offending field and exits before anything is sent.
    ''' </summary>
    Public Sub AggiungiAlDoc()

        Dim numLottoSeriale As String
        Dim strDataScad As String

        ' Outside types 10, 11, 15 and 17, a lot must have been picked from the list. Both
        ' supplier id fields must hold a value; if not, the list is reopened and nothing else
        ' runs.
        If intID_TipoDoc <> 10 And intID_TipoDoc <> 11 And intID_TipoDoc <> 15 And intID_TipoDoc <> 17 Then
            If Len2(txtIDFornitore.Text) = 0 Or Len2(txtIDFornitoreRif.Text) = 0 Then
                MessageBox.Show("Selezionare Lotto/Seriale Caricato.")
                btnApriElencoSerialiLotti.PerformClick()
                Return
            End If
        End If

        lblErrLotto.Visible = False
        lblErrScadenza.Visible = False

        Dim strNomeArt As String
        Dim Qta As Decimal
        Dim giacenza As Decimal

        ' The lot stock comes from the hidden field; when it is empty it counts as 0, so for the
        ' types checked below any quantity triggers the over-stock warning.
        If Len2(txtGiacenzaLottoSeriale.Text) = 0 Then
            giacenza = 0
        Else
            giacenza = txtGiacenzaLottoSeriale.Text
        End If

        ' The warehouse is re-read from the combo here, so a user change overrides the value
        ' passed to the initialiser.
        intID_Mag = cmbMagazzino.SelectedValue

        If Len2(txtQta.Text) = 0 Then
            MessageBox.Show("Inserire la Quantità!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtQta.Focus()
            Exit Sub
        Else
            Qta = Convert.ToSingle(txtQta.Text)
            ' Any value below 1 is rejected, which includes zero, negatives and fractions such as
            ' 0,5.
            If Qta < 1 Then
                MessageBox.Show("Inserire una Quantità superiore a zero!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtQta.Focus()
                Exit Sub
            End If

        End If

        ' Exceeding stock is only a warning: answering Yes continues with the entered quantity.
        If intID_TipoDoc <> 10 And intID_TipoDoc <> 11 And intID_TipoDoc <> 15 And intID_TipoDoc <> 17 Then
            If Convert.ToSingle(txtQta.Text) > Convert.ToSingle(giacenza) Then
                Dim s As String
                s = "Attenzione la quantità inserita è superiore alla giacenza, " & vbCrLf &
                "se si continua i filtri relativi a questo articolo protrebbero non essere corretti. " & vbCrLf &
                "Procedere comunque?"
                If MessageBox.Show(s, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If
        Dim strDataProdLotto As String
        ' Either of two empty-mask texts means no production date and yields Nothing; any other
        ' text must pass VerificaInserimentoData, and it is passed on trimmed.
        If txtDataProdLotto.Text = "  /  /" Or txtDataProdLotto.Text = "/  /" Then
            strDataProdLotto = Nothing
        Else
            If VerificaInserimentoData(txtDataProdLotto.Text) = True Then
                strDataProdLotto = Trim(txtDataProdLotto.Text)
            Else
                MessageBox.Show("Data di Produzione Lotto errata", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataProdLotto.Focus()
                Exit Sub
            End If
        End If
        ' Lot typology: a code is required, and the expiry text must first pass
        ' VerificaInserimentoData. Only then is an empty mask reported as a missing date. Document
        ' type 0 shows the inline yellow labels instead of message boxes. For other typologies
        ' strDataScad is never assigned and stays Nothing.
        If intID_TipologiaArt = 2 Then 'lottO
            If Len2(txtLottoSeriale.Text) = 0 Then
                If intID_TipoDoc = 0 Then
                    lblErrLotto.Visible = True
                Else
                    MessageBox.Show("Lotto Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                txtLottoSeriale.Focus()
                Exit Sub
            Else
                If VerificaInserimentoData(txtDataScadenza.Text) = True Then

                    If txtDataScadenza.Text = "  /  /" Then
                        strDataScad = Nothing
                    Else
                        strDataScad = Trim(txtDataScadenza.Text)
                    End If
                    If Len2(strDataScad) = 0 Then
                        If intID_TipoDoc = 0 Then
                            lblErrScadenza.Visible = True
                        Else
                            MessageBox.Show("Data Scadenza mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        txtDataScadenza.Focus()
                        Exit Sub
                    End If
                Else
                    If intID_TipoDoc = 0 Then
                        lblErrScadenza.Visible = True
                        lblErrScadenza.Text = "Data Scadenza errata"
                    Else
                        MessageBox.Show("Data Scadenza errata", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    txtDataScadenza.Focus()
                    Exit Sub
                End If
            End If
        ElseIf intID_TipologiaArt = 3 Then
            If Len2(txtLottoSeriale.Text) = 0 Then
                If intID_TipoDoc = 0 Then
                    lblErrLotto.Visible = True
                    lblErrLotto.Text = "Numero Seriale Mancante"
                Else
                    MessageBox.Show("Numero Seriale Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                txtLottoSeriale.Focus()
                Exit Sub
            Else
                If verificaEsistSerialePerArticolo(txtIDArticolo.Text, Trim(txtLottoSeriale.Text)) = True Then
                    If intID_TipoDoc = 10 Or intID_TipoDoc = 11 Then
                        MessageBox.Show("Seriale già registrato per questo Articolo ", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtLottoSeriale.Focus()
                        Exit Sub
                    End If
                End If
                If Qta > 1 Then
                    MessageBox.Show("Seriali caricati più di una volta " & vbCrLf &
                        "La qtà non può essere superiore a 1", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtQta.Focus()
                    Exit Sub
                End If
            End If
        End If

        numLottoSeriale = Trim(txtLottoSeriale.Text)

        ' An empty supplier id counts as 0 and an empty name as "".
        Dim intIdFornitore As Integer
        If Len2(txtIDFornitore.Text) = 0 Then
            intIdFornitore = 0
        Else
            intIdFornitore = txtIDFornitore.Text
        End If

        Dim strNomeFornitore As String
        If Len2(txtFornitore.Text) = 0 Then
            strNomeFornitore = ""
        Else
            strNomeFornitore = Trim(txtFornitore.Text)
        End If

        Dim intIDfoRif As Integer
        Dim strFornitoreRif As String

        ' When a reference supplier is present it overwrites both supplier id and name, so the
        ' same pair reaches every call below. Without one, the reference values copy the supplier.
        ' Example: supplier 7, reference 12 gives 12 for both.
        If Len2(txtFornitoreRif.Text) = 0 Then
            intIDfoRif = intIdFornitore
            strFornitoreRif = strNomeFornitore
        Else
            strFornitoreRif = Trim(txtFornitoreRif.Text)
            intIDfoRif = txtIDFornitoreRif.Text
            strNomeFornitore = strFornitoreRif
            intIdFornitore = intIDfoRif

        End If

        ' Row-targeted path. Each case casts Owner to its form type, and DirectCast throws if the
        ' owner is of another type. Types 3, 13, 15, 16 and any unlisted type do nothing, reach
        ' the Exit Sub below, and leave the dialog open.
        If bit_insSuRiga = True Then 'e' selezionata una riga precisa
            Select Case intID_TipoDoc
                Case 3
                Case 13
                Case 15
                Case 16
                Case 11, 17
                    DirectCast(Owner, Form_DDTFornitori).InserisciArticoloSerialeInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, intIDfoRif, strFornitoreRif, strDataProdLotto, numRigaDatagrid)
                    Close()
                    Exit Sub
                Case 1, 2, 4, 5, 6, 7, 9, 12, 14
                    DirectCast(Owner, Form_Documenti).InserisciArticoloSerialeInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, intIDfoRif, strFornitoreRif, strDataProdLotto, numRigaDatagrid)
                    Close()
                    Exit Sub
                Case 10
                    DirectCast(Owner, Form_FattCaricoMagazzino).InserisciArticoloSerialeInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, intIDfoRif, strFornitoreRif, strDataProdLotto, numRigaDatagrid)
                    Close()
                    Exit Sub
                Case 8
                    ' Type 8 picks the target form by the owner's Name string and returns focus to
                    ' that form's barcode or article code field.
                    If Owner.Name = "VBTouch_Screen" Then
                        DirectCast(Owner, VBTouch_Screen).InserisciArticoloSerialeInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, intIDfoRif, strFornitoreRif, strDataProdLotto, numRigaDatagrid)
                        DirectCast(Owner, VBTouch_Screen).txtBarcode.Focus()
                    Else
                        DirectCast(Owner, Form_Documenti).InserisciArticoloSerialeInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, intIDfoRif, strFornitoreRif, strDataProdLotto, numRigaDatagrid)
                        DirectCast(Owner, Form_Documenti).txtCodArticolo.Focus()
                    End If

                    Close()
                    Exit Sub
            End Select
            Exit Sub
        End If

        ' New-line path. With an empty owner grid the line is inserted directly; otherwise it goes
        ' to the owner's VerificaArticoloSerialeLottoInDatagrid. Types 3, 13, 14, 16 and unlisted
        ' types do nothing and keep the dialog open. Type 14 is handled only on the row-targeted
        ' path.
        Select Case intID_TipoDoc
            Case 3
            Case 13
            Case 14
            Case 16
            Case 15
                ' Form_FattCaricoMagazzino's check call, unlike the Form_Documenti ones, receives
                ' no supplier values.
                If DirectCast(Owner, Form_FattCaricoMagazzino).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_FattCaricoMagazzino).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, ToNullableDate(strDataScad), 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, ToNullableDate(strDataProdLotto))
                Else

                    DirectCast(Owner, Form_FattCaricoMagazzino).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, strDataProdLotto)
                End If
                Close()
                Exit Sub

            Case 10
                If DirectCast(Owner, Form_FattCaricoMagazzino).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_FattCaricoMagazzino).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, ToNullableDate(strDataScad), 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, ToNullableDate(strDataProdLotto))
                Else

                    DirectCast(Owner, Form_FattCaricoMagazzino).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, strDataProdLotto)
                End If
                Close()
                Exit Sub

            Case 11, 17
                ' Form_DDTFornitori's check call also omits the supplier values.
                If DirectCast(Owner, Form_DDTFornitori).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_DDTFornitori).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_DDTFornitori).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 1
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 4
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 5
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 6
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 2, 7, 9
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 8
                If Owner.Name = "VBTouch_Screen" Then
                    If DirectCast(Owner, VBTouch_Screen).dgDettagli.RowCount = 0 Then
                        ' VBTouch_Screen's InserisciArticoloInRiga takes two extra leading
                        ' arguments, False and 0, before the lot values.
                        DirectCast(Owner, VBTouch_Screen).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, False, 0, numLottoSeriale, ToNullableDate(strDataScad), 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, ToNullableDate(strDataProdLotto))
                    Else
                        DirectCast(Owner, VBTouch_Screen).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                    End If
                ElseIf DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else
                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            Case 12
                If DirectCast(Owner, Form_Documenti).dgDettagli.RowCount = 0 Then
                    DirectCast(Owner, Form_Documenti).InserisciArticoloInRiga(Qta, intID_Mag, intID_Art, numLottoSeriale, strDataScad, 0, 0, Nothing, Nothing, intIDfoRif, strFornitoreRif, strDataProdLotto)
                Else

                    DirectCast(Owner, Form_Documenti).VerificaArticoloSerialeLottoInDatagrid(intID_Art, Qta, intID_Mag, numLottoSeriale, strDataScad, intID_TipologiaArt, intID_TipoDoc, intIDfoRif, strFornitoreRif, strDataProdLotto)
                End If
                Close()
                Exit Sub
            ' Movement path. The entered quantity is compared with the original in txtQtaOrigine,
            ' whose text is converted implicitly. Greater is refused. Lower writes the serial with
            ' the entered quantity, then clones the row for the rest. Equal only writes the
            ' serial. Example: original 5, entered 3 gives the movement 3 plus a new row of 2.
            ' Owner must be FormInsLottiSerialiArtAssembl, which is then asked to refresh.
            Case 0
                If Convert.ToDouble(Qta) > txtQtaOrigine.Text Then
                    MessageBox.Show("La quantità inserita è maggiore di quella richiesta!", "Valore non corretto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtQta.Focus()
                    Exit Sub
                ElseIf Convert.ToDouble(Qta) < txtQtaOrigine.Text Then

                    SQL_AggSeriale(idmovimento, numLottoSeriale, strDataScad, Convert.ToSingle(Qta), strNomeFornitore, intIdFornitore, strFornitoreRif, intIDfoRif, strDataProdLotto)

                    ' The remainder is original minus entered, for example 5 - 3 = 2, and is
                    ' passed as a Decimal to CreaNuovoMovimento.
                    Dim qtaRiserva As Decimal = txtQtaOrigine.Text - Convert.ToDouble(Qta)
                    CreaNuovoMovimento(idmovimento, qtaRiserva)
                Else
                    SQL_AggSeriale(idmovimento, numLottoSeriale, strDataScad, Convert.ToSingle(Qta), strNomeFornitore, intIdFornitore, strFornitoreRif, intIDfoRif, strDataProdLotto)
                End If
                DirectCast(Owner, FormInsLottiSerialiArtAssembl).FiltraRecordDaForm()

                ' The resets after Close only matter if this instance is shown again; they restore
                ' quantity 1 and an empty lot and expiry.
                Close()
                txtLottoSeriale.Text = Nothing
                txtQta.Text = "1"
                txtDataScadenza.Text = "  /  /"
                txtLottoSeriale.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Duplicates a movement row with INSERT ... SELECT. Scaricato takes the given quantity, while
    ''' the party id becomes 0 and the party name, serial and expiry become NULL. All other columns,
    ''' Caricato included, are copied unchanged from the source row.
    ''' </summary>
    Sub CreaNuovoMovimento(ByVal intIDmovimento As Integer, ByVal qta As Decimal)

        ' This local string shadows the form's txtQta text box inside this method.
        Dim txtQta As String = Convert.ToString(qta)
        ' Decimal.ToString follows the current culture, so a comma decimal separator is swapped
        ' for a dot before the value is embedded in SQL. Example: 2,5 becomes '2.5'.
        txtQta = txtQta.Replace(",", ".") ' fa il replace della virgola in punto
        Dim Conn As New SqlClient.SqlConnection(strConnServer)
        Conn.Open()
        Dim query As String = "INSERT INTO [MovimentazioneArticoli] " &
        "([DataOperazione],[IDcategorie],[categoria],[IDArticolo]" &
        ",[CodiceArticolo],[Descrizione],[IDAnagrafica],[RagSociale_DescNominativo]" &
        ",[Caricato] " &
        ",[Scaricato],[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]" &
        ",[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino] " &
        ",[IDArtAssemblato],[IDUtente],[IDAliqIva],[AliqIva],[IDAzienda]" &
        ",[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato],[ImportoTotale] " &
        ",[ImportoTotIvato],[EcoContributo],[Sconto1],[Sconto2],[Sconto3]" &
        ",[IDDettDoc],[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento] " &
        ",[SerialeLotto],[Scadenza],[IDTipologiaArticolo], " &
        "[CodProduzione], [SerialeLottoPadre]) " &
         " " &
        "SELECT " &
        "[DataOperazione],[IDcategorie],[categoria],[IDArticolo]" &
        ",[CodiceArticolo],[Descrizione],0,NULL" &
        ",[Caricato] " &
        ",'" & Apici(txtQta) & "',[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]" &
        ",[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino] " &
        ",[IDArtAssemblato],[IDUtente],[IDAliqIva],[AliqIva],[IDAzienda]" &
        ",[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato],[ImportoTotale] " &
        ",[ImportoTotIvato],[EcoContributo],[Sconto1],[Sconto2],[Sconto3]" &
        ",[IDDettDoc],[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento] " &
        ",NULL,NULL,[IDTipologiaArticolo], " &
        "[CodProduzione], [SerialeLottoPadre] " &
        "FROM  MovimentazioneArticoli WHERE MovimentazioneArticoli.IDMovArticoli = '" & intIDmovimento & "' "
        Dim cmd As New SqlClient.SqlCommand(query, Conn)
        cmd.ExecuteReader()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Returns a DataSet whose "MovimentazioneArticoli" table holds the movement with the given id,
    ''' limited to the current company intIDAziendaCorrente.
    ''' </summary>
    Function SQL_DSNuovoMovimento(ByVal intIDmov As Integer) As DataSet
        Dim StrQuery As String
        StrQuery = "SELECT * FROM MovimentazioneArticoli " &
        "WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND " &
        "IDMovArticoli = '" & intIDmov & "' " &
        "ORDER BY RagSociale_DescNominativo"

        Dim Conn As New SqlClient.SqlConnection(strConnServer)
        Dim AdapterDB As New SqlClient.SqlDataAdapter(StrQuery, Conn)
        Dim DSDB As New DataSet
        Conn.Open()
        AdapterDB.Fill(DSDB, "MovimentazioneArticoli")
        Conn.Close()
        Return DSDB
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the lot/serial list for lot and serial typologies only, passing this form. The stock
    ''' value is read as soon as that call returns.
    ''' </summary>
    Private Sub btnApriElencoSerialiLotti_Click(sender As Object, e As EventArgs) Handles btnApriElencoSerialiLotti.Click
        If intID_TipologiaArt = 2 Then
            visElencoSerialiLotto(Me, intID_Art, intID_TipologiaArt, 0, strDescrizioneArt)
        ElseIf intID_TipologiaArt = 3 Then
            visElencoSerialiLotto(Me, intID_Art, intID_TipologiaArt, 0, strDescrizioneArt)
        End If
        lblErrLotto.Visible = False
        lblErrScadenza.Visible = False

        Dim giacenzaLS As Single

        Dim qtaD As Single
        ' With a stock value, the quantity becomes the smaller of stock and original quantity.
        ' Example: stock 3 and original 5 give 3, while stock 8 gives 5. Without a stock value the
        ' quantity is left as it was.
        If Len2(txtGiacenzaLottoSeriale.Text) = 0 Then
            giacenzaLS = 0
        Else
            giacenzaLS = txtGiacenzaLottoSeriale.Text
            If giacenzaLS < txtQtaOrigine.Text Then
                txtQta.Text = giacenzaLS
            Else
                txtQta.Text = txtQtaOrigine.Text
            End If

        End If

        ' Focus goes to the quantity once a lot or serial is filled in, otherwise back to the list
        ' button so the user can pick again.
        If txtLottoSeriale.Text <> Nothing Then
            txtQta.Focus()
        Else
            btnApriElencoSerialiLotti.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Binds the "TabMagazzini" table; InizializzaForm and InizializzaFormPerSeriale set
    ''' SelectedValue right after this call, so it must run first.
    ''' </summary>
    Sub PopolaCmbMagazzino()
        Dim dsTabMagazzino As DataSet = SQL_DSTabMagazzini(Nothing)
        cmbMagazzino.DataSource = dsTabMagazzino.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub

    ''' <summary>
    ''' Initialiser for attaching a serial to movement validmovimento. It sets neither Owner nor
    ''' bit_insSuRiga, so the caller must set Owner, and AggiungiAlDoc's type 0 branch casts it to
    ''' FormInsLottiSerialiArtAssembl. Unlike InizializzaForm, it never toggles the lot field's
    ''' enabled state and leaves the production date enabled for serials.
    ''' </summary>
    Public Sub InizializzaFormPerSeriale(ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer,
                                         ByVal qta As Single, ByVal validmovimento As Integer, ByVal validassemblato As Integer, ByVal bitVisTuttiIMOv As Boolean,
                                         ByVal strLottoSeriale As String, ByVal strDataScad As String, ByVal strDataProdLotto As String)

        PopolaCmbMagazzino()

        intID_Art = intIDart
        intID_TipologiaArt = intIDTipologiaArt
        intID_TipoDoc = intIDTipoDoc
        intID_Mag = intIDMag
        bitVisTuttiIMOvimenti = bitVisTuttiIMOv
        idmovimento = validmovimento
        idassemblato = validassemblato

        cmbMagazzino.SelectedValue = intID_Mag
        txtIDArticolo.Text = intID_Art
        txtQta.Text = qta

        txtQtaOrigine.Text = qta
        ' The two placeholder texts from the caller are treated as no value, so the lot field
        ' starts empty instead of showing the hint.
        If strLottoSeriale = "(Inserire il Lotto\Data Scadenza)" Or strLottoSeriale = "(Inserire il Seriale)" Then
            txtLottoSeriale.Text = Nothing
        Else
            txtLottoSeriale.Text = strLottoSeriale
        End If
        ' The dates are written into the masked boxes exactly as received.
        txtDataScadenza.Text = strDataScad
        txtDataProdLotto.Text = strDataProdLotto

        Dim StrDescrizioneArticolo As String = SQL_RicavaDescrizArt(intIDart)
        lblDescrArticolo.Text = Trim(StrDescrizioneArticolo)
        strDescrizioneArt = Trim(StrDescrizioneArticolo)
        txtIDTipologiaArt.Text = intID_TipologiaArt

        If intIDTipologiaArt = 2 Then
            lblNumSerLotto.Text = "Codice Lotto"
            txtQta.Enabled = True
        ElseIf intIDTipologiaArt = 3 Then
            lblNumSerLotto.Text = "Numero Seriale"
            txtDataScadenza.Enabled = False
            dteDataScad.Enabled = False
        End If

        txtLottoSeriale.Focus()


    End Sub

    ''' <summary>
    ''' Quick scan mode: when _CaricoScaricoRapidoArtSeriale is on, Enter on a code longer than 20
    ''' characters is reduced to a serial by RIcavaSerialeDaBarcode and submitted at once. Example:
    ''' a 25-character scan is cut and added, while a 12-character entry does nothing on Enter.
    ''' </summary>
    Private Sub txtLottoSeriale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLottoSeriale.KeyDown

        If _CaricoScaricoRapidoArtSeriale() = True Then
            If e.KeyData = Keys.Enter Then
                If Len2(txtLottoSeriale.Text) <> 0 Then
                    Dim barcode As String = Trim(txtLottoSeriale.Text)
                    If barcode.Length > 20 Then
                        Dim seriale As String = RIcavaSerialeDaBarcode(barcode)
                        txtLottoSeriale.Text = Trim(seriale)
                        AggiungiAlDoc()
                    End If
                End If
            End If
        End If

    End Sub
End Class
