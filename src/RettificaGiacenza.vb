''' <summary>
''' Rettifica della giacenza di un articolo in un magazzino: l'utente scrive la giacenza reale e la
''' differenza con quella registrata diventa un movimento di carico o di scarico con causale e
''' tipologia "Rettifica quantità" (quelle che Form_Movimenti somma come rettifiche). Per gli
''' articoli a lotti o seriali (tipologia 2 e 3) si rettifica la giacenza di un lotto, scelto anche
''' dall'elenco dei lotti (Form_ElencoLottiSeriali scrive lotto, date e giacenza nelle caselle).
''' </summary>
Public Class RettificaGiacenza

    ''' <summary>
    ''' The same text is passed to RegistraMovimentoArticolo both as causale and as tipologia of the
    ''' movement.
    ''' </summary>
    Const CAUSALE_RETTIFICA As String = "Rettifica quantità"

    Dim intIDArticolo As Integer
    Dim intIDTipologiaArt As Integer
    ''' <summary>
    ''' False while code sets cmbMagazzino, so its SelectedIndexChanged does not recompute the stock
    ''' while the combo is being filled or positioned.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean

    Private Sub RettificaGiacenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' Must run before FiltraArticolo, which selects intIDmag among the items this fills.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        bitAvviaFiltro = False
        PopolaCmbMagazzini(cmbMagazzino)
        bitAvviaFiltro = True
    End Sub

    ''' <summary>Carica l'articolo da rettificare nel magazzino intIDmag.</summary>
    Public Sub FiltraArticolo(ByVal frm As Form, ByVal intIDArt As Integer, ByVal intIDmag As Integer)
        intIDArticolo = intIDArt
        intIDTipologiaArt = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)
        lblArticolo.Text = Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")) & " - " & Trim(SQL_RicavaDescrizArt(intIDArt))

        bitAvviaFiltro = False
        cmbMagazzino.SelectedValue = intIDmag
        bitAvviaFiltro = True

        ' From here grpLotto.Enabled is the flag the form reads to tell lot or serial articles
        ' (types 2 and 3) from the others, in AggiornaGiacenze, GiacenzaDaRettificare and
        ' btnRegistra_Click.
        grpLotto.Enabled = (intIDTipologiaArt = 2 Or intIDTipologiaArt = 3)
        If intIDTipologiaArt = 3 Then grpLotto.Text = "Numero seriale" Else grpLotto.Text = "Lotto"
        AggiornaGiacenze()
    End Sub

    Function IDMagazzinoSelezionato() As Integer
        Return DbInteger(cmbMagazzino.SelectedValue)
    End Function

    ''' <summary>Giacenza del magazzino scelto e, per gli articoli a lotti, del lotto scritto.</summary>
    Sub AggiornaGiacenze()
        If intIDArticolo = 0 Then Exit Sub
        txtGiacenzaAttuale.Text = FormatNumber(GiacenzaArticolo(intIDArticolo, IDMagazzinoSelezionato(), Nothing), SQL_intNumDecQta)
        ' Lot stock is read only when a lot is written; otherwise its box is cleared.
        If grpLotto.Enabled AndAlso Len2(txtLottoSeriale.Text) <> 0 Then
            txtGiacenzaLottoSeriale.Text = FormatNumber(GiacenzaArticolo(intIDArticolo, IDMagazzinoSelezionato(), txtLottoSeriale.Text), SQL_intNumDecQta)
        Else
            txtGiacenzaLottoSeriale.Text = Nothing
        End If
        MostraDifferenza()
    End Sub

    ''' <summary>Giacenza che la rettifica corregge: quella del lotto per gli articoli a lotti.</summary>
    Function GiacenzaDaRettificare() As Decimal
        ' For lot articles only the lot's stock in this warehouse is corrected, not the warehouse
        ' total.
        If grpLotto.Enabled Then Return DbDecimal(txtGiacenzaLottoSeriale.Text)
        Return DbDecimal(txtGiacenzaAttuale.Text)
    End Function

    Sub MostraDifferenza()
        If Len2(txtNuovaGiacenza.Text) = 0 OrElse Not IsNumeric(txtNuovaGiacenza.Text) Then
            lblDifferenza.Text = Nothing
            Exit Sub
        End If
        ' Example: new stock 12 against a recorded 15 gives -3, shown as "Scarico di 3"; 18 would
        ' give "Carico di 3".
        Dim decDiff As Decimal = CDec(txtNuovaGiacenza.Text) - GiacenzaDaRettificare()
        If decDiff > 0 Then
            lblDifferenza.Text = "Carico di " & FormatNumber(decDiff, SQL_intNumDecQta)
        ElseIf decDiff < 0 Then
            lblDifferenza.Text = "Scarico di " & FormatNumber(-decDiff, SQL_intNumDecQta)
        Else
            lblDifferenza.Text = "Nessuna differenza"
        End If
    End Sub

    Private Sub cmbMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectedIndexChanged
        If bitAvviaFiltro Then AggiornaGiacenze()
    End Sub

    ''' <summary>
    ''' Runs on Leave, so the lot's stock is read once the code is typed, not at every key.
    ''' </summary>
    Private Sub txtLottoSeriale_Leave(sender As Object, e As EventArgs) Handles txtLottoSeriale.Leave
        AggiornaGiacenze()
    End Sub

    Private Sub txtNuovaGiacenza_TextChanged(sender As Object, e As EventArgs) Handles txtNuovaGiacenza.TextChanged
        MostraDifferenza()
    End Sub

    Private Sub btnElencoLotti_Click(sender As Object, e As EventArgs) Handles btnElencoLotti.Click
        visElencoSerialiLotto(Me, intIDArticolo, intIDTipologiaArt, 0, SQL_RicavaDescrizArt(intIDArticolo))
        txtDataScadenza.Text = TestoData(txtDataScadenza.Text)
        txtDataProdLotto.Text = TestoData(txtDataProdLotto.Text)
        ' l'elenco riporta la giacenza del lotto in tutti i magazzini: si ricalcola per quello scelto
        AggiornaGiacenze()
    End Sub

    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        If intIDArticolo = 0 Then Exit Sub
        If IDMagazzinoSelezionato() = 0 Then
            MessageBoxAutoClose.Show("Selezionare il magazzino", "Attenzione")
            Exit Sub
        End If
        If Len2(txtNuovaGiacenza.Text) = 0 OrElse Not IsNumeric(txtNuovaGiacenza.Text) Then
            MessageBoxAutoClose.Show("Inserire la nuova giacenza", "Attenzione")
            txtNuovaGiacenza.Focus()
            Exit Sub
        End If
        If grpLotto.Enabled AndAlso Len2(txtLottoSeriale.Text) = 0 Then
            MessageBoxAutoClose.Show("Indicare il lotto o il seriale da rettificare", "Attenzione")
            txtLottoSeriale.Focus()
            Exit Sub
        End If

        ' The stock is read again just before the difference is computed, so the movement rests on
        ' the current recorded quantity; the call also refreshes lblDifferenza, whose text goes
        ' into the confirmation message.
        AggiornaGiacenze()
        Dim decDiff As Decimal = CDec(txtNuovaGiacenza.Text) - GiacenzaDaRettificare()
        If decDiff = 0 Then
            MessageBoxAutoClose.Show("La giacenza è già quella indicata", "Rettifica giacenza")
            Exit Sub
        End If

        ' The sign chooses the direction and the quantity is passed as an absolute value: -3
        ' becomes SCARICO of 3.
        Dim strTipoMovimento As String = If(decDiff > 0, "CARICO", "SCARICO")
        If MessageBox.Show(lblDifferenza.Text & " nel magazzino " & cmbMagazzino.Text & vbCrLf & "Confermi la rettifica?", "Rettifica giacenza",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' The lot goes with the movement only for lot or serial articles; for the others Nothing
        ' is passed.
        Dim strLotto As String = If(grpLotto.Enabled, Trim(txtLottoSeriale.Text), Nothing)
        RegistraMovimentoArticolo(dteDataOperazione.Value.Date, intIDArticolo, IDMagazzinoSelezionato(), CSng(Math.Abs(decDiff)), strTipoMovimento,
                                  CAUSALE_RETTIFICA, CAUSALE_RETTIFICA, strLotto, DataDaTesto(txtDataScadenza.Text), DataDaTesto(txtDataProdLotto.Text),
                                  0, 0, 0, Trim(txtNote.Text))

        ' Clearing the box fires TextChanged, which empties lblDifferenza; AggiornaGiacenze then
        ' shows the stock including the new movement.
        txtNuovaGiacenza.Text = Nothing
        AggiornaGiacenze()
        MessageBoxAutoClose.Show("Rettifica registrata", "Rettifica giacenza")
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
