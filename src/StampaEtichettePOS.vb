''' <summary>
''' Stampa di etichette con codice a barre su fogli A4 di etichette adesive (colonne × righe, misure
''' in mm salvate per questa finestra). Le etichette arrivano dal chiamante con AggiungiEtichetta
''' (elenco articoli, documenti di carico) o si aggiungono cercando l'articolo; per ogni riga si
''' sceglie se stamparla e quante copie. L'anteprima mostra le pagine come verranno stampate.
''' </summary>
Public Class StampaEtichettePOS

    ReadOnly dtEtichette As DataTable = CreaTabellaEtichette()
    ReadOnly stampa As New ClStampaEtichette
    Dim intPagina As Integer

    Private Sub StampaEtichettePOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        ' Aperta dal menu senza InizializzaParametriStampa: le misure salvate (o quelle predefinite).
        If Len2(txtLarghezza.Text) = 0 Then InizializzaParametriStampa()
        dgEtichette.DataSource = dtEtichette
        CollegaGrigliaEtichette(dgEtichette, AddressOf AggiornaAnteprima)
        colTaglia.Visible = (ModuloTaglieEColori = 1)
        colColore.Visible = (ModuloTaglieEColori = 1)
        AggiornaAnteprima()
    End Sub

    ''' <summary>Legge le misure del foglio salvate e le mostra.</summary>
    Public Sub InizializzaParametriStampa()
        stampa.LeggiParametri(Name)
        nudColonne.Value = Math.Max(nudColonne.Minimum, Math.Min(nudColonne.Maximum, stampa.Colonne))
        nudRighe.Value = Math.Max(nudRighe.Minimum, Math.Min(nudRighe.Maximum, stampa.Righe))
        txtLarghezza.Text = stampa.LarghezzaMm.ToString
        txtAltezza.Text = stampa.AltezzaMm.ToString
        txtMargineSx.Text = stampa.MargineSinistroMm.ToString
        txtMargineSup.Text = stampa.MargineSuperioreMm.ToString
    End Sub

    ''' <summary>
    ''' Aggiunge le etichette di un articolo: strBarcode vuoto prende il codice della variante
    ''' (taglia e colore) o dell'articolo; intNumEtichette è il numero di copie.
    ''' </summary>
    Public Sub AggiungiEtichetta(ByVal intIDArticolo As Integer, ByVal strBarcode As String, ByVal intNumEtichette As Integer,
                                 Optional ByVal strTaglia As String = Nothing, Optional ByVal strColore As String = Nothing,
                                 Optional ByVal strIDTaglia As String = Nothing, Optional ByVal strIDColore As String = Nothing,
                                 Optional ByVal strIDTipologiaArt As String = Nothing)
        ' Solo gli articoli a taglie e colori (tipologia 4) hanno un codice per variante.
        If DbInteger(strIDTipologiaArt) <> 4 Then
            strTaglia = Nothing : strColore = Nothing : strIDTaglia = Nothing : strIDColore = Nothing
        End If
        AggiungiRigaEtichetta(dtEtichette, intIDArticolo, strBarcode, intNumEtichette, strTaglia, strColore, strIDTaglia, strIDColore)
        If IsHandleCreated Then AggiornaAnteprima()
    End Sub

    Private Sub btnAggiungi_Click(sender As Object, e As EventArgs) Handles btnAggiungi.Click
        Dim intID As Integer = CercaArticolo(Me, txtCercaArticolo.Text)
        If intID = 0 Then Exit Sub
        ' Un barcode di variante scritto nella ricerca resta quello dell'etichetta.
        Dim strBarcode As String = Nothing
        If Len2(txtCercaArticolo.Text) <> 0 AndAlso cl._sqlScalar_int("SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intID & "' AND Barcode = '" & Apici(Trim(txtCercaArticolo.Text)) & "'", Nothing) > 0 Then
            strBarcode = Trim(txtCercaArticolo.Text)
        End If
        AggiungiRigaEtichetta(dtEtichette, intID, strBarcode, CInt(nudNumEtichette.Value), Nothing, Nothing, Nothing, Nothing)
        txtCercaArticolo.Text = Nothing
        txtCercaArticolo.Focus()
        AggiornaAnteprima()
    End Sub

    Private Sub txtCercaArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaArticolo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnAggiungi.PerformClick()
        End If
    End Sub

    Private Sub btnRimuovi_Click(sender As Object, e As EventArgs) Handles btnRimuovi.Click
        If dgEtichette.CurrentRow Is Nothing Then Exit Sub
        dgEtichette.Rows.Remove(dgEtichette.CurrentRow)
        AggiornaAnteprima()
    End Sub

    ''' <summary>Misure del foglio dalle caselle (i valori non validi restano quelli precedenti).</summary>
    Sub LeggiMisure()
        stampa.Colonne = CInt(nudColonne.Value)
        stampa.Righe = CInt(nudRighe.Value)
        stampa.LarghezzaMm = MisuraDaTesto(txtLarghezza.Text, stampa.LarghezzaMm)
        stampa.AltezzaMm = MisuraDaTesto(txtAltezza.Text, stampa.AltezzaMm)
        stampa.MargineSinistroMm = MisuraDaTesto(txtMargineSx.Text, stampa.MargineSinistroMm)
        stampa.MargineSuperioreMm = MisuraDaTesto(txtMargineSup.Text, stampa.MargineSuperioreMm)
        stampa.PrimaPosizione = CInt(nudPrimaPosizione.Value)
        stampa.StampaDescrizione = chkDescrizione.Checked
        stampa.StampaPrezzo = chkPrezzo.Checked
    End Sub

    Private Function MisuraDaTesto(ByVal strTesto As String, ByVal sngAttuale As Single) As Single
        Dim v As Decimal = DbDecimal(strTesto)
        Return If(v >= 0, CSng(v), sngAttuale)
    End Function

    Sub AggiornaAnteprima()
        dgEtichette.EndEdit()
        LeggiMisure()
        stampa.CaricaDaTabella(dtEtichette)
        Dim intPagine As Integer = stampa.NumeroPagine()
        lblTotEtichette.Text = "Etichette da stampare: " & stampa.NumeroEtichette
        If intPagina >= intPagine Then intPagina = Math.Max(0, intPagine - 1)
        lblPagina.Text = If(intPagine = 0, "Nessuna pagina", "Pagina " & (intPagina + 1) & " di " & intPagine)
        MostraImmagine(picAnteprima, stampa.ImmaginePagina(intPagina, 2))
    End Sub

    Private Sub btnAggiornaAnteprima_Click(sender As Object, e As EventArgs) Handles btnAggiornaAnteprima.Click
        AggiornaAnteprima()
    End Sub

    Private Sub btnPaginaPrec_Click(sender As Object, e As EventArgs) Handles btnPaginaPrec.Click
        If intPagina > 0 Then intPagina -= 1
        AggiornaAnteprima()
    End Sub

    Private Sub btnPaginaSucc_Click(sender As Object, e As EventArgs) Handles btnPaginaSucc.Click
        If intPagina < stampa.NumeroPagine() - 1 Then intPagina += 1
        AggiornaAnteprima()
    End Sub

    Private Sub btnSalvaParametri_Click(sender As Object, e As EventArgs) Handles btnSalvaParametri.Click
        LeggiMisure()
        stampa.SalvaParametri(Name)
        AggiornaAnteprima()
    End Sub

    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        AggiornaAnteprima()
        stampa.Stampa(Me)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
