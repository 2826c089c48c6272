''' <summary>
''' Genera il codice a barre degli articoli selezionati nell'elenco articoli (collectArticoliSel,
''' gli ID) che non ne hanno uno: il codice viene da AutoGeneraBarcode (tipo predefinito di
''' TabTipiBarcode, contatore TAB_PARAMETRI.LastCountBarcode, mai un codice già usato) e va in
''' ARTICOLI.Barcode e in BARCODE_VARIANTI. I codici esistenti non cambiano. Parte appena la finestra
''' è visibile e si chiude alla fine; "Interrompi" ferma dopo l'articolo in corso.
''' </summary>
Public Class prgBarcodeGen

    Public collectArticoliSel As Collection

    Dim bitInterrompi As Boolean

    Private Sub prgBarcodeGen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    Private Sub prgBarcodeGen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Dim intGenerati As Integer = GeneraBarcode()
        MessageBoxAutoClose.Show("Codici a barre generati: " & intGenerati, "Generazione codici a barre")
        Close()
    End Sub

    ''' <summary>Restituisce quanti codici ha generato.</summary>
    Function GeneraBarcode() As Integer
        If collectArticoliSel Is Nothing OrElse collectArticoliSel.Count = 0 Then Return 0
        pbGenerazione.Maximum = collectArticoliSel.Count
        pbGenerazione.Value = 0

        Dim intContatore As Integer = ContatoreBarcode()
        Dim intGenerati As Integer = 0
        For Each id As Object In collectArticoliSel
            If bitInterrompi Then Exit For
            Dim intIDArt As Integer = DbInteger(id)
            If intIDArt <> 0 AndAlso Len2(Trim(cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"))) = 0 Then
                If Len2(RegistraNuovoBarcodeArticolo(intIDArt, intContatore)) <> 0 Then intGenerati += 1
            End If
            pbGenerazione.Value += 1
            lblConteggio.Text = "Articoli esaminati: " & pbGenerazione.Value & " di " & pbGenerazione.Maximum & "   generati: " & intGenerati
            Application.DoEvents()
        Next

        SalvaContatoreBarcode(intContatore)
        Return intGenerati
    End Function

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        bitInterrompi = True
    End Sub

End Class
