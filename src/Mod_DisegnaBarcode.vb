Imports System.Drawing.Printing

''' <summary>
''' Disegno dei codici a barre delle etichette (i due tipi di TabTipiBarcode): le barre le disegna
''' ZXing.Net, EAN 13 per i codici di 13 cifre con la cifra di controllo giusta, CODE 128 per ogni
''' altro testo (anche per i codici numerici di 12 cifre che AutoGeneraBarcode crea con il tipo
''' CODE128 B). La cifra di controllo EAN viene da EAN13.ChecksumEAN13; qui restano la disposizione
''' del codice e del testo nell'etichetta e la stampa dei fogli di etichette.
''' </summary>
Module Mod_DisegnaBarcode

    ''' <summary>True per un codice EAN 13 valido: 13 cifre con la cifra di controllo giusta.</summary>
    Public Function CodiceEAN13(ByVal strCodice As String) As Boolean
        If strCodice Is Nothing OrElse strCodice.Length <> 13 Then Return False
        For Each c As Char In strCodice
            If c < "0"c OrElse c > "9"c Then Return False
        Next
        Return New EAN13().ChecksumEAN13(strCodice.Substring(0, 12)) = AscW(strCodice(12)) - AscW("0"c)
    End Function

    ''' <summary>
    ''' Barre del codice (senza testo) disegnate da ZXing.Net, un pixel per modulo con la zona di
    ''' rispetto di 5 moduli per lato: EAN 13 per un codice EAN 13 valido, altrimenti CODE 128
    ''' (caratteri ASCII 32-126; gli altri diventano spazi).
    ''' </summary>
    Private Function ImmagineBarre(ByVal strCodice As String) As Bitmap
        Dim bitEAN As Boolean = CodiceEAN13(strCodice)
        If Not bitEAN Then strCodice = New String(strCodice.Select(Function(c) If(c < " "c OrElse c > "~"c, " "c, c)).ToArray())
        Dim writer As New ZXing.BarcodeWriter With {
            .Format = If(bitEAN, ZXing.BarcodeFormat.EAN_13, ZXing.BarcodeFormat.CODE_128),
            .Options = New ZXing.Common.EncodingOptions With {.Width = 0, .Height = 1, .Margin = 5, .PureBarcode = True}}
        Return writer.Write(strCodice)
    End Function

    ''' <summary>
    ''' Disegna il codice nel rettangolo: le barre in alto, il testo del codice sotto. Restituisce
    ''' False se il codice è vuoto.
    ''' </summary>
    Public Function DisegnaBarcode(ByVal g As Graphics, ByVal strCodice As String, ByVal area As RectangleF) As Boolean
        strCodice = Trim(strCodice)
        If Len2(strCodice) = 0 Then Return False

        ' Carattere in punti (alto circa un settimo dell'area), valido in ogni unità di pagina.
        Using fnt As New Font("Arial", PuntiDaAltezza(g, area.Height * 0.14F), FontStyle.Regular, GraphicsUnit.Point),
              barre As Bitmap = ImmagineBarre(strCodice)
            Dim altezzaTesto As Single = fnt.GetHeight(g)
            Dim altezzaBarre As Single = Math.Max(1.0F, area.Height - altezzaTesto)
            ' un pixel per modulo allargato a tutta l'area, senza sfumare i bordi delle barre
            Dim stato As Drawing2D.GraphicsState = g.Save()
            g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
            g.DrawImage(barre, New RectangleF(area.X, area.Y, area.Width, altezzaBarre))
            g.Restore(stato)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(strCodice, fnt, Brushes.Black, New RectangleF(area.X, area.Y + altezzaBarre, area.Width, altezzaTesto + 2), sf)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>Unità di pagina di g per millimetro (pixel, centesimi di pollice o millimetri).</summary>
    Public Function UnitaPerMm(ByVal g As Graphics) As Single
        Select Case g.PageUnit
            Case GraphicsUnit.Millimeter : Return 1
            Case GraphicsUnit.Display : Return 100 / 25.4F
            Case GraphicsUnit.Point : Return 72 / 25.4F
            Case GraphicsUnit.Inch : Return 1 / 25.4F
            Case GraphicsUnit.Document : Return 300 / 25.4F
            Case Else : Return g.DpiY / 25.4F
        End Select
    End Function

    ''' <summary>Corpo in punti di un carattere alto sngAltezza unità di pagina di g (almeno 4 punti).</summary>
    Public Function PuntiDaAltezza(ByVal g As Graphics, ByVal sngAltezza As Single) As Single
        Return Math.Max(4.0F, sngAltezza / UnitaPerMm(g) * 72 / 25.4F)
    End Function

    ''' <summary>Immagine del codice (per le anteprime nelle finestre).</summary>
    Public Function ImmagineBarcode(ByVal strCodice As String, ByVal intLarghezza As Integer, ByVal intAltezza As Integer) As Bitmap
        Dim bmp As New Bitmap(Math.Max(1, intLarghezza), Math.Max(1, intAltezza))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            DisegnaBarcode(g, strCodice, New RectangleF(0, 2, intLarghezza, intAltezza - 4))
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Tabella "Table1" delle etichette da stampare, con le colonne lette da ElencoEticPerStampa e
    ''' da ClStampaEtichette (ID progressivo automatico).
    ''' </summary>
    Public Function CreaTabellaEtichette() As DataTable
        Dim dt As New DataTable("Table1")
        Dim colID As DataColumn = dt.Columns.Add("ID", GetType(Integer))
        colID.AllowDBNull = False
        colID.Unique = True
        colID.AutoIncrement = True
        colID.AutoIncrementSeed = 1
        dt.Columns.Add("IDArticolo", GetType(Integer))
        dt.Columns.Add("SelezionatoPerStampa", GetType(Boolean))
        dt.Columns.Add("nEticDaStampare", GetType(Integer))
        dt.Columns.Add("CodiceArticolo", GetType(String))
        dt.Columns.Add("Descrizione", GetType(String))
        dt.Columns.Add("Barcode", GetType(String))
        dt.Columns.Add("PrezzoUnitario", GetType(Decimal))
        dt.Columns.Add("Taglia", GetType(String))
        dt.Columns.Add("Colore", GetType(String))
        dt.Columns.Add("IDTaglia", GetType(String))
        dt.Columns.Add("IDColore", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' Aggiunge alla tabella delle etichette (CreaTabellaEtichette) una riga dell'articolo, selezionata
    ''' per la stampa con intNumEtichette copie e il prezzo del listino al pubblico (1). Senza
    ''' strBarcode il codice è quello della variante (taglia e colore) se indicata, altrimenti quello
    ''' dell'articolo. Restituisce la riga, o Nothing se l'articolo non esiste.
    ''' </summary>
    Public Function AggiungiRigaEtichetta(ByVal dt As DataTable, ByVal intIDArt As Integer, ByVal strBarcode As String, ByVal intNumEtichette As Integer,
                                          ByVal strTaglia As String, ByVal strColore As String, ByVal strIDTaglia As String, ByVal strIDColore As String) As DataRow
        Dim ds As DataSet = cl._DataSet("SELECT CodiceArticolo, Descrizione, Barcode FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", "ARTICOLI")
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Dim art As DataRow = ds.Tables(0).Rows(0)

        If Len2(strBarcode) = 0 AndAlso (Len2(strTaglia) <> 0 Or DbInteger(strIDColore) <> 0) Then
            strBarcode = cl.sqlScalar_str("SELECT Barcode FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArt & "' AND ISNULL(Taglia, '') = '" & Apici(Trim(SafeText(strTaglia))) &
                                          "' AND ISNULL(IDColore, 0) = '" & DbInteger(strIDColore) & "'")
        End If
        If Len2(strBarcode) = 0 Then strBarcode = SafeText(art("Barcode"))

        Dim r As DataRow = dt.NewRow()
        r("IDArticolo") = intIDArt
        r("SelezionatoPerStampa") = True
        r("nEticDaStampare") = Math.Max(1, intNumEtichette)
        r("CodiceArticolo") = Trim(SafeText(art("CodiceArticolo")))
        r("Descrizione") = Trim(SafeText(art("Descrizione")))
        r("Barcode") = Trim(SafeText(strBarcode))
        r("PrezzoUnitario") = SQL_RicavaPrzListinoIvato(intIDArt, 1)
        r("Taglia") = Trim(SafeText(strTaglia))
        r("Colore") = Trim(SafeText(strColore))
        r("IDTaglia") = SafeText(strIDTaglia)
        r("IDColore") = SafeText(strIDColore)
        dt.Rows.Add(r)
        Return r
    End Function

    ''' <summary>
    ''' Genera con AutoGeneraBarcode un nuovo codice per l'articolo partendo dal contatore
    ''' intContatore (che poi avanza), lo scrive in ARTICOLI.Barcode e nella riga "Articolo" di
    ''' BARCODE_VARIANTI e restituisce il codice ("" se non generato).
    ''' </summary>
    Public Function RegistraNuovoBarcodeArticolo(ByVal intIDArt As Integer, ByRef intContatore As Integer) As String
        Dim strBarcode As String = AutoGeneraBarcode(intContatore)
        intContatore += 1
        If Len2(strBarcode) = 0 Then Return ""
        Dim parametri As New Dictionary(Of String, Object) From {{"@Barcode", strBarcode}, {"@IDArticolo", intIDArt}}
        cl._ExecuteNonQueryParam("UPDATE ARTICOLI SET Barcode = @Barcode WHERE IDArticolo = @IDArticolo", parametri)
        If cl._sqlScalar_int("SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArt & "' AND Tipologia = 'Articolo'", Nothing) = 0 Then
            Sql_InserisciInTabBARCODE_VARIANTI_Articoli(intIDArt, strBarcode)
        Else
            cl._ExecuteNonQueryParam("UPDATE BARCODE_VARIANTI SET Barcode = @Barcode WHERE IDArticolo = @IDArticolo AND Tipologia = 'Articolo'", parametri)
        End If
        Return strBarcode
    End Function

    ''' <summary>Primo valore libero del contatore dei codici a barre (TAB_PARAMETRI.LastCountBarcode + 1).</summary>
    Public Function ContatoreBarcode() As Integer
        Return cl._sqlScalar_intAllDB("SELECT LastCountBarcode FROM TAB_PARAMETRI") + 1
    End Function

    ''' <summary>Salva il contatore dopo l'ultimo codice generato (intContatore è il prossimo libero).</summary>
    Public Sub SalvaContatoreBarcode(ByVal intContatore As Integer)
        cl._sql_comando_BelbeRel("UPDATE TAB_PARAMETRI SET LastCountBarcode = '" & (intContatore - 1) & "'")
    End Sub

    ''' <summary>
    ''' Collega alla griglia delle etichette l'aggiornamento della finestra: dopo una modifica, e
    ''' subito al clic sulla casella "stampa"; gli errori di conversione delle celle sono ignorati.
    ''' </summary>
    Public Sub CollegaGrigliaEtichette(ByVal dg As DataGridView, ByVal aggiorna As Action)
        AddHandler dg.CellEndEdit, Sub(s, e) aggiorna()
        AddHandler dg.CurrentCellDirtyStateChanged,
            Sub(s, e)
                If dg.IsCurrentCellDirty AndAlso TypeOf dg.CurrentCell Is DataGridViewCheckBoxCell Then dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End Sub
        AddHandler dg.CellValueChanged,
            Sub(s, e)
                If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dg.Columns(e.ColumnIndex).DataPropertyName = "SelezionatoPerStampa" Then aggiorna()
            End Sub
        AddHandler dg.DataError, Sub(s, e) e.ThrowException = False
    End Sub

    ''' <summary>Mette l'immagine nella casella e libera quella che c'era.</summary>
    Public Sub MostraImmagine(ByVal pic As PictureBox, ByVal img As Image)
        Dim vecchia As Image = pic.Image
        pic.Image = img
        If vecchia IsNot Nothing Then vecchia.Dispose()
    End Sub

End Module

''' <summary>
''' Stampa di etichette con codice a barre da una tabella come CreaTabellaEtichette: per ogni riga
''' selezionata (SelezionatoPerStampa) tante etichette quante nEticDaStampare. Le etichette si
''' dispongono su fogli a griglia (Colonne × Righe, con i margini) oppure, con EtichettaPerPagina,
''' una per pagina della stampante di etichette. Le misure sono in millimetri.
''' </summary>
Public Class ClStampaEtichette

    Public Colonne As Integer = 3
    Public Righe As Integer = 8
    Public LarghezzaMm As Single = 70
    Public AltezzaMm As Single = 37
    Public MargineSinistroMm As Single = 0
    Public MargineSuperioreMm As Single = 0
    Public EtichettaPerPagina As Boolean = False
    Public StampaDescrizione As Boolean = True
    Public StampaPrezzo As Boolean = True
    ''' <summary>Posizione (da 1) della prima etichetta sul primo foglio, per riusare fogli già in parte stampati.</summary>
    Public PrimaPosizione As Integer = 1

    Private ReadOnly _etichette As New List(Of DataRow)
    Private _prossima As Integer

    ''' <summary>Prepara l'elenco delle etichette dalla tabella; restituisce quante sono.</summary>
    Public Function CaricaDaTabella(ByVal dt As DataTable) As Integer
        _etichette.Clear()
        For Each r As DataRow In dt.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            If Not DbBoolean(r("SelezionatoPerStampa")) Then Continue For
            For n As Integer = 1 To DbInteger(r("nEticDaStampare"))
                _etichette.Add(r)
            Next
        Next
        Return _etichette.Count
    End Function

    Public ReadOnly Property NumeroEtichette As Integer
        Get
            Return _etichette.Count
        End Get
    End Property

    Private Function PerPagina() As Integer
        If EtichettaPerPagina Then Return 1
        Return Math.Max(1, Colonne) * Math.Max(1, Righe)
    End Function

    ''' <summary>Numero di pagine dell'elenco corrente.</summary>
    Public Function NumeroPagine() As Integer
        If _etichette.Count = 0 Then Return 0
        Dim inizio As Integer = If(EtichettaPerPagina, 0, Math.Max(0, Math.Min(PrimaPosizione, PerPagina()) - 1))
        Return CInt(Math.Ceiling((_etichette.Count + inizio) / PerPagina()))
    End Function

    ''' <summary>Documento di stampa delle etichette caricate.</summary>
    Public Function CreaDocumento() As PrintDocument
        Dim doc As New PrintDocument
        doc.DocumentName = "Etichette"
        If EtichettaPerPagina Then
            doc.DefaultPageSettings.PaperSize = New PaperSize("Etichetta", CInt(LarghezzaMm / 0.254), CInt(AltezzaMm / 0.254))
            doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        End If
        AddHandler doc.BeginPrint, Sub(s, e) _prossima = 0
        AddHandler doc.PrintPage, Sub(s, e)
                                      e.HasMorePages = DisegnaPagina(e.Graphics, _prossima)
                                      _prossima += 1
                                  End Sub
        Return doc
    End Function

    ''' <summary>
    ''' Disegna la pagina intPagina (da 0) su g, nelle sue unità di pagina con l'origine
    ''' sull'angolo del foglio; restituisce True se seguono altre pagine. sngUnitaPerMm è la scala
    ''' (0 = quella delle unità di pagina di g).
    ''' </summary>
    Public Function DisegnaPagina(ByVal g As Graphics, ByVal intPagina As Integer, Optional ByVal sngUnitaPerMm As Single = 0) As Boolean
        Dim k As Single = If(sngUnitaPerMm > 0, sngUnitaPerMm, UnitaPerMm(g))
        Dim perPag As Integer = PerPagina()
        Dim inizio As Integer = If(EtichettaPerPagina, 0, Math.Max(0, Math.Min(PrimaPosizione, perPag) - 1))
        For posizione As Integer = 0 To perPag - 1
            Dim indice As Integer = intPagina * perPag + posizione - inizio
            If indice < 0 Then Continue For
            If indice >= _etichette.Count Then Exit For
            Dim x As Single = MargineSinistroMm + (posizione Mod Math.Max(1, Colonne)) * LarghezzaMm
            Dim y As Single = MargineSuperioreMm + (posizione \ Math.Max(1, Colonne)) * AltezzaMm
            If EtichettaPerPagina Then x = 0 : y = 0
            DisegnaEtichetta(g, _etichette(indice), New RectangleF(x * k, y * k, LarghezzaMm * k, AltezzaMm * k), k)
        Next
        Return (intPagina + 1) * perPag - inizio < _etichette.Count
    End Function

    ''' <summary>Una etichetta: descrizione (con taglia e colore), codice a barre, codice articolo e prezzo.</summary>
    Private Sub DisegnaEtichetta(ByVal g As Graphics, ByVal r As DataRow, ByVal area As RectangleF, ByVal k As Single)
        Dim margine As Single = Math.Min(2.0F * k, area.Width / 20)
        Dim interna As New RectangleF(area.X + margine, area.Y + margine, area.Width - 2 * margine, area.Height - 2 * margine)
        Dim altezzaRiga As Single = interna.Height / 6
        Dim y As Single = interna.Y
        Using fnt As New Font("Arial", PuntiDaAltezza(g, altezzaRiga * 0.7F), FontStyle.Regular, GraphicsUnit.Point),
              fntB As New Font("Arial", PuntiDaAltezza(g, altezzaRiga * 0.8F), FontStyle.Bold, GraphicsUnit.Point)
            If StampaDescrizione Then
                Dim strDescr As String = Trim(SafeText(r("Descrizione")))
                Dim strVariante As String = Trim(Trim(SafeText(r("Taglia"))) & " " & Trim(SafeText(r("Colore"))))
                If strVariante <> "" Then strDescr &= " - " & strVariante
                g.DrawString(strDescr, fnt, Brushes.Black, New RectangleF(interna.X, y, interna.Width, altezzaRiga * 1.5F))
                y += altezzaRiga * 1.5F
            End If
            Dim altezzaCodice As Single = interna.Bottom - y - If(StampaPrezzo, altezzaRiga * 1.2F, 0)
            DisegnaBarcode(g, SafeText(r("Barcode")), New RectangleF(interna.X, y, interna.Width, Math.Max(altezzaRiga, altezzaCodice)))
            If StampaPrezzo Then
                Dim strPrezzo As String = "€ " & FormatNumber(DbDecimal(r("PrezzoUnitario")), 2)
                Using sf As New StringFormat With {.Alignment = StringAlignment.Far}
                    g.DrawString(Trim(SafeText(r("CodiceArticolo"))), fnt, Brushes.Black, New RectangleF(interna.X, interna.Bottom - altezzaRiga * 1.2F, interna.Width / 2, altezzaRiga * 1.2F))
                    g.DrawString(strPrezzo, fntB, Brushes.Black, New RectangleF(interna.X + interna.Width / 2, interna.Bottom - altezzaRiga * 1.2F, interna.Width / 2, altezzaRiga * 1.2F), sf)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>Immagine di una pagina per l'anteprima nella finestra (scala in pixel per millimetro).</summary>
    Public Function ImmaginePagina(ByVal intPagina As Integer, ByVal sngPixelPerMm As Single) As Bitmap
        Dim larghezza As Single = If(EtichettaPerPagina, LarghezzaMm, 210)
        Dim altezza As Single = If(EtichettaPerPagina, AltezzaMm, 297)
        Dim bmp As New Bitmap(CInt(larghezza * sngPixelPerMm), CInt(altezza * sngPixelPerMm))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            DisegnaPagina(g, intPagina, sngPixelPerMm)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Legge le misure salvate per la finestra strNomeForm (chiavi "Etichette..." in
    ''' ConfigGenerale.xml); i valori mancanti restano quelli predefiniti.
    ''' </summary>
    Public Sub LeggiParametri(ByVal strNomeForm As String)
        Colonne = CInt(ValoreParametro("EtichetteColonne", strNomeForm, Colonne))
        Righe = CInt(ValoreParametro("EtichetteRighe", strNomeForm, Righe))
        LarghezzaMm = ValoreParametro("EtichetteLarghezza", strNomeForm, LarghezzaMm)
        AltezzaMm = ValoreParametro("EtichetteAltezza", strNomeForm, AltezzaMm)
        MargineSinistroMm = ValoreParametro("EtichetteMargineSx", strNomeForm, MargineSinistroMm)
        MargineSuperioreMm = ValoreParametro("EtichetteMargineSup", strNomeForm, MargineSuperioreMm)
    End Sub

    Public Sub SalvaParametri(ByVal strNomeForm As String)
        _Agg_StatoCampoTesto("EtichetteColonne", strNomeForm, CStr(Colonne))
        _Agg_StatoCampoTesto("EtichetteRighe", strNomeForm, CStr(Righe))
        _Agg_StatoCampoTesto("EtichetteLarghezza", strNomeForm, LarghezzaMm.ToString(Globalization.CultureInfo.InvariantCulture))
        _Agg_StatoCampoTesto("EtichetteAltezza", strNomeForm, AltezzaMm.ToString(Globalization.CultureInfo.InvariantCulture))
        _Agg_StatoCampoTesto("EtichetteMargineSx", strNomeForm, MargineSinistroMm.ToString(Globalization.CultureInfo.InvariantCulture))
        _Agg_StatoCampoTesto("EtichetteMargineSup", strNomeForm, MargineSuperioreMm.ToString(Globalization.CultureInfo.InvariantCulture))
    End Sub

    Private Shared Function ValoreParametro(ByVal strChiave As String, ByVal strNomeForm As String, ByVal sngPredefinito As Single) As Single
        Dim s As String = _VisStatoCampoTesto(strChiave, strNomeForm)
        Dim v As Single
        If Single.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v) AndAlso v > 0 Then Return v
        Return sngPredefinito
    End Function

    ''' <summary>
    ''' Stampa sulla stampante scelta dall'utente; senza etichette o senza stampanti installate mostra il motivo.
    ''' </summary>
    Public Sub Stampa(ByVal owner As IWin32Window)
        If _etichette.Count = 0 Then
            MessageBoxAutoClose.Show("Nessuna etichetta da stampare", "Attenzione")
            Exit Sub
        End If
        Try
            Dim doc As PrintDocument = CreaDocumento()
            Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                If dlg.ShowDialog(owner) = DialogResult.OK Then doc.Print()
            End Using
        Catch ex As Exception
            MessageBox.Show("Stampa non eseguita: " & ex.Message, "Stampa etichette", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
