''' <summary>
''' Creazione e stampa dei codici a barre sulla stampante di etichette (una etichetta per pagina,
''' misure in mm salvate per questa finestra). Per un articolo (InizializzaBarcode) elenca il suo
''' codice e quelli delle varianti e, se non ne ha, ne genera uno; dai documenti di carico e
''' dall'elenco articoli (InizializzaBarcodeDaArticoliInDettDocumento) riceve la tabella "Table1"
''' delle etichette già pronta. _DSEtichette è il DataSet stampato, condiviso con
''' ElencoEticPerStampa, che dopo ogni modifica chiede AggiornaLabelBarcodeSelezionati.
''' </summary>
Public Class frmBarcode

    Public _DSEtichette As DataSet

    ReadOnly stampa As New ClStampaEtichette With {.EtichettaPerPagina = True, .LarghezzaMm = 50, .AltezzaMm = 30}
    Dim intIDArticolo As Integer
    Dim frmChiamante As Form

    Private Sub frmBarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        colTaglia.Visible = (ModuloTaglieEColori = 1)
        colColore.Visible = (ModuloTaglieEColori = 1)
        If _DSEtichette Is Nothing Then
            _DSEtichette = New DataSet
            _DSEtichette.Tables.Add(CreaTabellaEtichette())
        End If
        CollegaGrigliaEtichette(dgBarcode, AddressOf AggiornaLabelBarcodeSelezionati)
        LegaGriglia()
    End Sub

    ''' <summary>Legge le misure dell'etichetta salvate e le mostra.</summary>
    Public Sub InizializzaParametriStampa()
        stampa.LeggiParametri(Name)
        txtLarghezza.Text = stampa.LarghezzaMm.ToString
        txtAltezza.Text = stampa.AltezzaMm.ToString
    End Sub

    ''' <summary>
    ''' Etichette di un articolo: il suo codice e quelli delle varianti (BARCODE_VARIANTI). È
    ''' selezionata per la stampa quella con strBarcodeSelezionato, o la prima.
    ''' </summary>
    Public Sub InizializzaBarcode(ByVal frm As Form, ByVal intIDArt As Integer, ByVal strDescrizione As String, ByVal strBarcodeSelezionato As String)
        frmChiamante = frm
        intIDArticolo = intIDArt
        lblArticolo.Text = Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")) & " - " & Trim(strDescrizione)

        Dim dt As DataTable = CreaTabellaEtichette()
        _DSEtichette = New DataSet
        _DSEtichette.Tables.Add(dt)
        CaricaBarcodeArticolo(dt, strBarcodeSelezionato)
        btnGeneraBarcode.Enabled = Len2(Trim(cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"))) = 0
        If IsHandleCreated Then LegaGriglia()
    End Sub

    Sub CaricaBarcodeArticolo(ByVal dt As DataTable, ByVal strBarcodeSelezionato As String)
        dt.Rows.Clear()
        Dim strCodiceArticolo As String = Trim(cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))
        If Len2(strCodiceArticolo) <> 0 Then AggiungiRigaEtichetta(dt, intIDArticolo, strCodiceArticolo, 1, Nothing, Nothing, Nothing, Nothing)

        Dim dsVarianti As DataSet = cl._DataSet("SELECT Barcode, Taglia, Colore, IDTaglia, IDColore FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArticolo & "' ORDER BY ID", "BARCODE_VARIANTI")
        For Each v As DataRow In dsVarianti.Tables(0).Rows
            Dim strBarcode As String = Trim(SafeText(v("Barcode")))
            If Len2(strBarcode) = 0 OrElse dt.Select("Barcode = '" & strBarcode.Replace("'", "''") & "'").Length > 0 Then Continue For
            AggiungiRigaEtichetta(dt, intIDArticolo, strBarcode, 1, SafeText(v("Taglia")), SafeText(v("Colore")), SafeText(v("IDTaglia")), SafeText(v("IDColore")))
        Next

        ' Una sola riga da stampare: quella del codice scelto nella scheda, o la prima.
        Dim bitTrovato As Boolean = False
        For Each r As DataRow In dt.Rows
            r("SelezionatoPerStampa") = (Len2(strBarcodeSelezionato) <> 0 AndAlso SafeText(r("Barcode")) = Trim(strBarcodeSelezionato))
            If DbBoolean(r("SelezionatoPerStampa")) Then bitTrovato = True
        Next
        If Not bitTrovato AndAlso dt.Rows.Count > 0 Then dt.Rows(0)("SelezionatoPerStampa") = True
    End Sub

    ''' <summary>Etichette ricevute già pronte (righe di un documento di carico o articoli spuntati).</summary>
    Public Sub InizializzaBarcodeDaArticoliInDettDocumento(ByVal ds As DataSet, ByVal dt As DataTable)
        If dt.DataSet Is Nothing Then ds.Tables.Add(dt)
        _DSEtichette = ds
        intIDArticolo = 0
        lblArticolo.Text = "Etichette da stampare: " & dt.Rows.Count & " articoli"
        btnGeneraBarcode.Enabled = False
        If IsHandleCreated Then LegaGriglia()
    End Sub

    Function TabellaEtichette() As DataTable
        If _DSEtichette Is Nothing OrElse _DSEtichette.Tables.Count = 0 Then Return Nothing
        If _DSEtichette.Tables.Contains("Table1") Then Return _DSEtichette.Tables("Table1")
        Return _DSEtichette.Tables(0)
    End Function

    Sub LegaGriglia()
        dgBarcode.DataSource = TabellaEtichette()
        AggiornaLabelBarcodeSelezionati()
    End Sub

    ''' <summary>Conta le etichette selezionate (righe spuntate per il loro numero di copie) e aggiorna l'anteprima.</summary>
    Public Sub AggiornaLabelBarcodeSelezionati()
        Dim dt As DataTable = TabellaEtichette()
        If dt Is Nothing Then Exit Sub
        If dgBarcode.DataSource IsNot dt Then dgBarcode.DataSource = dt
        LeggiMisure()
        lblSelezionati.Text = "Etichette da stampare: " & stampa.CaricaDaTabella(dt)
        MostraAnteprima()
    End Sub

    Sub LeggiMisure()
        Dim decL As Decimal = DbDecimal(txtLarghezza.Text)
        Dim decA As Decimal = DbDecimal(txtAltezza.Text)
        If decL > 0 Then stampa.LarghezzaMm = CSng(decL)
        If decA > 0 Then stampa.AltezzaMm = CSng(decA)
        stampa.StampaDescrizione = chkDescrizione.Checked
        stampa.StampaPrezzo = chkPrezzo.Checked
    End Sub

    ''' <summary>Anteprima dell'etichetta della riga corrente.</summary>
    Sub MostraAnteprima()
        Dim dt As DataTable = TabellaEtichette()
        If dt Is Nothing OrElse dgBarcode.CurrentRow Is Nothing OrElse dgBarcode.CurrentRow.DataBoundItem Is Nothing Then Exit Sub
        Dim dtUna As DataTable = dt.Clone()
        dtUna.ImportRow(CType(dgBarcode.CurrentRow.DataBoundItem, DataRowView).Row)
        dtUna.Rows(0)("SelezionatoPerStampa") = True
        dtUna.Rows(0)("nEticDaStampare") = 1
        Dim anteprima As New ClStampaEtichette With {.EtichettaPerPagina = True, .LarghezzaMm = stampa.LarghezzaMm, .AltezzaMm = stampa.AltezzaMm,
                                                     .StampaDescrizione = stampa.StampaDescrizione, .StampaPrezzo = stampa.StampaPrezzo}
        anteprima.CaricaDaTabella(dtUna)
        MostraImmagine(picBarcode, anteprima.ImmaginePagina(0, 8))
    End Sub

    Private Sub dgBarcode_SelectionChanged(sender As Object, e As EventArgs) Handles dgBarcode.SelectionChanged
        MostraAnteprima()
    End Sub

    Private Sub Misure_Changed(sender As Object, e As EventArgs) Handles chkDescrizione.CheckedChanged, chkPrezzo.CheckedChanged, txtLarghezza.Leave, txtAltezza.Leave
        AggiornaLabelBarcodeSelezionati()
    End Sub

    Private Sub btnSalvaParametri_Click(sender As Object, e As EventArgs) Handles btnSalvaParametri.Click
        LeggiMisure()
        stampa.SalvaParametri(Name)
    End Sub

    ''' <summary>Genera e registra il codice dell'articolo che non ne ha uno e lo aggiunge all'elenco.</summary>
    Private Sub btnGeneraBarcode_Click(sender As Object, e As EventArgs) Handles btnGeneraBarcode.Click
        If intIDArticolo = 0 Then Exit Sub
        Dim intContatore As Integer = ContatoreBarcode()
        Dim strBarcode As String = RegistraNuovoBarcodeArticolo(intIDArticolo, intContatore)
        If Len2(strBarcode) = 0 Then Exit Sub
        SalvaContatoreBarcode(intContatore)

        ' La scheda articolo che ha aperto la finestra mostra il nuovo codice.
        Dim txt As Control = ControlloNelForm(frmChiamante, "txtBarcode")
        If txt IsNot Nothing Then txt.Text = strBarcode
        CaricaBarcodeArticolo(TabellaEtichette(), strBarcode)
        btnGeneraBarcode.Enabled = False
        AggiornaLabelBarcodeSelezionati()
    End Sub

    Private Sub btnElencoEtichette_Click(sender As Object, e As EventArgs) Handles btnElencoEtichette.Click
        Dim frm As New ElencoEticPerStampa
        frm.DSEtichetteDaStampare = _DSEtichette
        frm.Owner = Me
        frm.ShowDialog()
        AggiornaLabelBarcodeSelezionati()
    End Sub

    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        dgBarcode.EndEdit()
        AggiornaLabelBarcodeSelezionati()
        stampa.Stampa(Me)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
