Public Class frmPrint
    Public sql As String
    Public dts As New Data.DataSet
    Public dtp As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Line items to print, filled by the caller before any preview or print. The row count is
    ''' taken from Tables(0), while the cells are read from the table named TabDocumenti_Dettaglio.
    ''' That named table has to be the first one in the set; otherwise rows are missed or read out
    ''' of range.
    ''' </summary>
    Public dsDettgaliDOc As New Data.DataSet()
    ''' <summary>
    ''' Every scalar query in PrintPage filters by this value, and it is also passed to
    ''' RecuperaDestinatario and SQL_DSSommaAliquotaIVA, so it must be set before the first page is
    ''' drawn.
    ''' </summary>
    Public intIDDoc As Integer 'valore che assume l'ID del documento di riferimento
    Public intIDTipoDoc As Integer ' tipo di documento DDT, Fattura o altro in riferimento alla tabella TabTipoDoc
    ''' <summary>
    ''' Read only in Form1_Load, and only when intIDTipoDoc is 2. The codes FIMM, FACC and FNDA
    ''' choose the invoice title; any other value leaves strNomeDocumento unset.
    ''' </summary>
    Public strTipoFattura As String
    ''' <summary>
    ''' Title drawn in the document type box. It is set once at load, so changing intIDTipoDoc after
    ''' the form is shown does not change the printed title.
    ''' </summary>
    Dim strNomeDocumento As String
    ''' <summary>
    ''' Full path of the logo image, rebuilt on every page from the program folder, the archive
    ''' folder and the configured logo file name.
    ''' </summary>
    Dim strPathEFIleLogo As String

    ''' <summary>
    ''' Vertical offset added to every converted Y coordinate. It is zero for the first page of
    ''' each job, since EndPrint clears it. It is set from Y_IncrMargineSuper only after a page has
    ''' asked for another one, so it moves the pages that follow.
    ''' </summary>
    Dim Y_INCR_SALT As Single

    ''' <summary>
    ''' Zero-based count of pages already finished in the current job. It is printed as Pagina + 1
    ''' and set back to zero by EndPrint.
    ''' </summary>
    Dim Pagina As Integer
    Dim Incrementale As Double
    Dim Totale As Double
    ''' <summary>
    ''' Index of the next detail row to print. It is also the For counter in PrintPage, so its value
    ''' carries over from one page to the next; EndPrint sets it back to 0 so a new job starts from
    ''' the first row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Height of the tallest cell in the row being printed, shared by three places.
    ''' _CalcolaintHeight raises it, DisegnaRettangoli draws every cell of the row at this height,
    ''' and PrintPage moves down by it and then clears it.
    ''' </summary>
    Dim valAltezzaMaxCella As Single
    Dim _valAltezzaCelleDXettegli As Single
    ''' <summary>
    ''' One less than the configured rows per page, because the For loop in PrintPage includes both
    ''' bounds. With nRighePerStampa = 20 this is 19, and the loop runs from i to i + 19, which is
    ''' twenty rows.
    ''' </summary>
    Dim intNRIgaPerPagina As Integer = _ValParamIntegerPerStampa("nRighePerStampa") - 1

    'Variabili Inizializzate Lette da File XML di Config a Ogni AVVIO PROGRAMMA

    'DESTINATARIO TOP
    Dim bitVisBordoEticDestTop As Boolean = _visOggettoInStampa("VisBordoEticDestTop")
    ''' <summary>
    ''' Each box has two flags. The Etic flag decides whether the box is drawn at all, and the Bordo
    ''' flag adds a rectangle around it; the border is only checked inside the visible case, so a
    ''' border alone is never drawn. PrintPage reloads all of these through LeggiImpostazioniParam
    ''' on every page, so these initial values only matter to code that reads them before printing.
    ''' </summary>
    Dim bitVisEticDestTop As Boolean = _visOggettoInStampa("VisEticDestTop")
    'logo
    Dim bitLogoVisibile As Boolean = _visOggettoInStampa("visLogoTop")
    ''' <summary>
    ''' Positions and sizes come from the configuration in its own units and are divided by 0.254 in
    ''' PrintPage before drawing. For example, xLogo = 20 becomes about 78.74 on the page.
    ''' </summary>
    Dim xLogo As Single = _XPosColStampa("xLogo")
    Dim YLogo As Single = _XPosColStampa("YLogo")
    Dim HeightLogo As Single = _XPosColStampa("HeightLogo")
    Dim WidthLogo As Single = _XPosColStampa("WidthLogo")
    'TIPO DOCUMENTO
    Dim bitVisBordoEticTipoDoc As Boolean = _visOggettoInStampa("VisBordoEticTipoDoc")
    Dim bitVisEticTipoDoc As Boolean = _visOggettoInStampa("VisEticTipoDoc")
    Dim XRectTipoDoc As Single = _XPosColStampa("xRectTipoDoc")
    Dim YRectTipoDoc As Single = _XPosColStampa("YRectTipoDoc")
    Dim WidthTipoDoc As Single = _XPosColStampa("WidthTipoDoc")
    Dim HeightTipoDoc As Single = _XPosColStampa("HeightTipoDoc")
    'NUMERO DOCUMENTO
    Dim bitVisBordoEticNumDoc As Boolean = _visOggettoInStampa("VisBordoEticNumDoc")
    Dim bitVisEticNumDoc As Boolean = _visOggettoInStampa("VisEticNumDoc")
    Dim XRectNumDoc As Single = _XPosColStampa("xRectNumDoc")
    Dim YRectNumDoc As Single = _XPosColStampa("YRectNumDoc")
    Dim WidthNumDoc As Single = _XPosColStampa("WidthNumDoc")
    Dim HeightNumDoc As Single = _XPosColStampa("HeightNumDoc")
    'DATA DOCUMENTO
    Dim bitVisBordoEticDataDoc As Boolean = _visOggettoInStampa("VisBordoEticDataDoc")
    Dim bitVisEticDataDoc As Boolean = _visOggettoInStampa("VisEticDataDoc")
    Dim XRectDataDoc As Single = _XPosColStampa("xRectDataDoc")
    Dim YRectDataDoc As Single = _XPosColStampa("YRectDataDoc")
    Dim WidthDataDoc As Single = _XPosColStampa("WidthDataDoc")
    Dim HeightDataDoc As Single = _XPosColStampa("HeightDataDoc")
    'DATI DESTINATARIO
    Dim XRectDestinatario As Single = _XPosColStampa("xRectTopDestinatario")
    Dim YRectDestinatario As Single = _XPosColStampa("YRectTopDestinatario")
    Dim WidthDestinatario As Single = _XPosColStampa("WidthTopDestinatario")
    Dim HeightDestinatario As Single = _XPosColStampa("HeightTopDestinatario")
    'CODICE CLIENTE
    Dim bitVisBordoEticCodCliente As Boolean = _visOggettoInStampa("VisBordoEticCodCliente")
    Dim bitVisEticCodCliente As Boolean = _visOggettoInStampa("VisEticCodCliente")
    Dim XRectCodCliente As Single = _XPosColStampa("xRectCodCliente")
    Dim YRectCodCliente As Single = _XPosColStampa("YRectCodCliente")
    Dim WidthCodCliente As Single = _XPosColStampa("WidthCodCliente")
    Dim HeightCodCliente As Single = _XPosColStampa("HeightCodCliente")
    'PIVA
    Dim bitVisBordoEticPiva As Boolean = _visOggettoInStampa("VisBordoEticPiva")
    Dim bitVisEticPiva As Boolean = _visOggettoInStampa("VisEticPiva")
    Dim XRectPiva As Single = _XPosColStampa("xRectPiva")
    Dim YRectPiva As Single = _XPosColStampa("YRectPiva")
    Dim WidthPiva As Single = _XPosColStampa("WidthPiva")
    Dim HeightPiva As Single = _XPosColStampa("HeightPiva")
    'Codice Fiscale
    Dim bitVisBordoEticCodFisc As Boolean = _visOggettoInStampa("VisBordoEticCodFisc")
    Dim bitVisEticCodFisc As Boolean = _visOggettoInStampa("VisEticCodFisc")
    Dim XRectCodFisc As Single = _XPosColStampa("xRectCodFisc")
    Dim YRectCodFisc As Single = _XPosColStampa("YRectCodFisc")
    Dim WidthCodFisc As Single = _XPosColStampa("WidthCodFisc")
    Dim HeightCodFisc As Single = _XPosColStampa("HeightCodFisc")
    'N PAGINA
    Dim bitVisBordoEticNPagina As Boolean = _visOggettoInStampa("VisBordoEticNPagina")
    Dim bitVisEticNPagina As Boolean = _visOggettoInStampa("VisEticNPagina")
    Dim XRectNPagina As Single = _XPosColStampa("xRectNPagina")
    Dim YRectNPagina As Single = _XPosColStampa("YRectNPagina")
    Dim WidthNPagina As Single = _XPosColStampa("WidthNPagina")
    Dim HeightNPagina As Single = _XPosColStampa("HeightNPagina")
    'DESCR PAGAMENTO
    Dim bitVisBordoEticDescrPag As Boolean = _visOggettoInStampa("VisBordoEticDescrPag")
    Dim bitVisEticDescrPag As Boolean = _visOggettoInStampa("VisEticDescrPag")
    Dim XRectDescrPag As Single = _XPosColStampa("xRectDescrPag")
    Dim YRectDescrPag As Single = _XPosColStampa("YRectDescrPag")
    Dim WidthDescrPag As Single = _XPosColStampa("WidthDescrPag")
    Dim HeightDescrPag As Single = _XPosColStampa("HeightDescrPag")
    'BANCA
    Dim bitVisBordoEticBanca As Boolean = _visOggettoInStampa("VisBordoEticBanca")
    Dim bitVisEticBanca As Boolean = _visOggettoInStampa("VisEticBanca")
    Dim XRectBanca As Single = _XPosColStampa("xRectBanca")
    Dim YRectBanca As Single = _XPosColStampa("YRectBanca")
    Dim WidthBanca As Single = _XPosColStampa("WidthBanca")
    Dim HeightBanca As Single = _XPosColStampa("HeightBanca")

    'RIGA INTESTAZIONE CHIARA-SCURA
    Dim bitVisIntestazioniColonne As Boolean = _visOggettoInStampa("VisIntestazioniColonne")

    'RIGA INTESTAZIONE BORDO=SI-NO
    Dim bitVisBordoDettagliColonne As Boolean = _visOggettoInStampa("VisBordoDettagliColonne")

    'Y_DETTAGLI DOCUMENTO
    Dim Y As Integer = _XPosColStampa("posYDettagli")
    ''' <summary>
    ''' Bottom Y of the detail area, where the column lines stop and the closing line is drawn. It
    ''' does not limit how many rows fit on a page; that count is set by nRighePerStampa alone.
    ''' </summary>
    Dim YDettagliDOcFinale As Single = _XPosColStampa("posYDettagliFinale")

    ''' <summary>
    ''' The column x positions must grow from left to right in this order, because every cell width
    ''' is the next column's x minus this one's. If xDescr were smaller than xCodArt, the code
    ''' column would get a negative width.
    ''' </summary>
    Dim xCodArt As Single = _XPosColStampa("xCodArt")
    Dim xDescr As Single = _XPosColStampa("xDescr")
    Dim xUm As Single = _XPosColStampa("xUm")
    Dim xQta As Single = _XPosColStampa("xQta")
    Dim xPrezzo As Single = _XPosColStampa("xPrezzo")
    Dim xSconto As Single = _XPosColStampa("xSconto")
    Dim xImporto As Single = _XPosColStampa("xImporto")
    Dim xCodIva As Single = _XPosColStampa("xCodIva")
    ''' <summary>
    ''' Right edge of the last column. It closes the heading row, sets the width of the IVA cells
    ''' and is the last of the vertical column lines.
    ''' </summary>
    Dim xLineaVertDx As Single = _XPosColStampa("xLineaVertDx")

    'TOTALIZZAZIONI DOCUMENTO
    'TOT MERCE
    Dim bitVisBordoTotMerce As Boolean = _visOggettoInStampa("VisBordoTotMerce")
    Dim bitVisEticTotMerce As Boolean = _visOggettoInStampa("VisEticTotMerce")
    ''' <summary>
    ''' The totals boxes are drawn on every page, not only the last one, with values read from the
    ''' document row in TabDocumenti; the goods total is summed from the line items, and the
    ''' discount and net goods boxes apply the document discount percentage to it.
    ''' </summary>
    Dim XRectTotMerce As Single = _XPosColStampa("xRectTotMerce")
    Dim YRectTotMerce As Single = _XPosColStampa("YRectTotMerce")
    Dim WidthTotMerce As Single = _XPosColStampa("WidthTotMerce")
    Dim HeightTotMerce As Single = _XPosColStampa("HeightTotMerce")

    'TOT SCONTO
    Dim bitVisBordoTotSconto As Boolean = _visOggettoInStampa("VisBordoTotSconto")
    Dim bitVisEticTotSconto As Boolean = _visOggettoInStampa("VisEticTotSconto")
    Dim XRectTotSconto As Single = _XPosColStampa("xRectTotSconto")
    Dim YRectTotSconto As Single = _XPosColStampa("YRectTotSconto")
    Dim WidthTotSconto As Single = _XPosColStampa("WidthTotSconto")
    Dim HeightTotSconto As Single = _XPosColStampa("HeightTotSconto")

    'NETTO MERCE
    Dim bitVisBordoNettoMerce As Boolean = _visOggettoInStampa("VisBordoNettoMerce")
    Dim bitVisEticNettoMerce As Boolean = _visOggettoInStampa("VisEticNettoMerce")
    Dim XRectNettoMerce As Single = _XPosColStampa("xRectNettoMerce")
    Dim YRectNettoMerce As Single = _XPosColStampa("YRectNettoMerce")
    Dim WidthNettoMerce As Single = _XPosColStampa("WidthNettoMerce")
    Dim HeightNettoMerce As Single = _XPosColStampa("HeightNettoMerce")

    'TOT IMPONIBILE
    Dim bitVisBordoTotImponibile As Boolean = _visOggettoInStampa("VisBordoTotImponibile")
    Dim bitVisEticTotImponibile As Boolean = _visOggettoInStampa("VisEticTotImponibile")
    Dim XRectTotImponibile As Single = _XPosColStampa("xRectTotImponibile")
    Dim YRectTotImponibile As Single = _XPosColStampa("YRectTotImponibile")
    Dim WidthTotImponibile As Single = _XPosColStampa("WidthTotImponibile")
    Dim HeightTotImponibile As Single = _XPosColStampa("HeightTotImponibile")

    'TOT IMPOSTA
    Dim bitVisBordoTotImposta As Boolean = _visOggettoInStampa("VisBordoTotImposta")
    Dim bitVisEticTotImposta As Boolean = _visOggettoInStampa("VisEticTotImposta")
    Dim XRectTotImposta As Single = _XPosColStampa("xRectTotImposta")
    Dim YRectTotImposta As Single = _XPosColStampa("YRectTotImposta")
    Dim WidthTotImposta As Single = _XPosColStampa("WidthTotImposta")
    Dim HeightTotImposta As Single = _XPosColStampa("HeightTotImposta")

    'TOT DOCUMENTO
    Dim bitVisBordoTotDoc As Boolean = _visOggettoInStampa("VisBordoTotDoc")
    Dim bitVisEticTotDoc As Boolean = _visOggettoInStampa("VisEticTotDoc")
    Dim XRectTotDoc As Single = _XPosColStampa("xRectTotDoc")
    Dim YRectTotDoc As Single = _XPosColStampa("YRectTotDoc")
    Dim WidthTotDoc As Single = _XPosColStampa("WidthTotDoc")
    Dim HeightTotDoc As Single = _XPosColStampa("HeightTotDoc")

    'NOTE
    Dim bitVisBordoNote As Boolean = _visOggettoInStampa("VisBordoNote")
    Dim bitVisEticNote As Boolean = _visOggettoInStampa("VisEticNote")
    Dim XRectNote As Single = _XPosColStampa("xRectNote")
    Dim YRectNote As Single = _XPosColStampa("YRectNote")
    Dim WidthNote As Single = _XPosColStampa("WidthNote")
    Dim HeightNote As Single = _XPosColStampa("HeightNote")

    'RIEPIOLOGO CODICE IVA
    Dim bitVisBordoCodIvaRiep As Boolean = _visOggettoInStampa("VisBordoCodIvaRiep")
    Dim bitVisCodIvaRiep As Boolean = _visOggettoInStampa("VisCodIvaRiep")
    ''' <summary>
    ''' Each of the four VAT summary boxes prints one multi-line string built in PrintPage, with one
    ''' line per rate returned by SQL_DSSommaAliquotaIVA. The boxes line up row by row only if they
    ''' share the same top and font.
    ''' </summary>
    Dim XRectCodIvaRiep As Single = _XPosColStampa("xRectCodIvaRiep")
    Dim YRectCodIvaRiep As Single = _XPosColStampa("YRectCodIvaRiep")
    Dim WidthCodIvaRiep As Single = _XPosColStampa("WidthCodIvaRiep")
    Dim HeightCodIvaRiep As Single = _XPosColStampa("HeightCodIvaRiep")

    'RIEPIOLOGO IMPONIBILE
    Dim bitVisBordoImponibileIvaRiep As Boolean = _visOggettoInStampa("VisBordoImponibileIvaRiep")
    Dim bitVisImponibileIvaRiep As Boolean = _visOggettoInStampa("VisImponibileIvaRiep")
    Dim XRectImponibileIvaRiep As Single = _XPosColStampa("xRectImponibileIvaRiep")
    Dim YRectImponibileIvaRiep As Single = _XPosColStampa("YRectImponibileIvaRiep")
    Dim WidthImponibileIvaRiep As Single = _XPosColStampa("WidthImponibileIvaRiep")
    Dim HeightImponibileIvaRiep As Single = _XPosColStampa("HeightImponibileIvaRiep")

    'RIEPIOLOGO ALIQ IVA
    Dim bitVisBordoAliqIvaRiep As Boolean = _visOggettoInStampa("VisBordoAliqIvaRiep")
    Dim bitVisAliqIvaRiep As Boolean = _visOggettoInStampa("VisAliqIvaRiep")
    Dim XRectAliqIvaRiep As Single = _XPosColStampa("xRectAliqIvaRiep")
    Dim YRectAliqIvaRiep As Single = _XPosColStampa("YRectAliqIvaRiep")
    Dim WidthAliqIvaRiep As Single = _XPosColStampa("WidthAliqIvaRiep")
    Dim HeightAliqIvaRiep As Single = _XPosColStampa("HeightAliqIvaRiep")

    'RIEPIOLOGO IMPOSTA IVA
    Dim bitVisBordoImpostaIvaRiep As Boolean = _visOggettoInStampa("VisBordoImpostaIvaRiep")
    Dim bitVisImpostaIvaRiep As Boolean = _visOggettoInStampa("VisImpostaIvaRiep")
    Dim XRectImpostaIvaRiep As Single = _XPosColStampa("xRectImpostaIvaRiep")
    Dim YRectImpostaIvaRiep As Single = _XPosColStampa("YRectImpostaIvaRiep")
    Dim WidthImpostaIvaRiep As Single = _XPosColStampa("WidthImpostaIvaRiep")
    Dim HeightImpostaIvaRiep As Single = _XPosColStampa("HeightImpostaIvaRiep")

    'Variabili Inizializzate Lette da XML di Config ma migliorabili aggiungendo elemento XML e aggiungenco gestione LeggiImpostazioniParam()
    Dim _strStyleFont As String = _StyleFontPrint("All")
    ''' <summary>
    ''' Family name and point size for the fonts built in PrintPage; both are reloaded there at the
    ''' start of each page.
    ''' </summary>
    Dim _DImFont As Single = _DimFontPrint("All")
    Dim _strNomeFont As String = _NomeFontCaratterePrint("All")

    ''' <summary>
    ''' Runs once when the form is shown, so the caller must set intIDTipoDoc and strTipoFattura
    ''' beforehand. Its only job is to choose the title drawn in the document type box.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Only types 1, 2, 7 and 9 get a title. Any other type, or an invoice with an unknown
        ' strTipoFattura, leaves strNomeDocumento as Nothing.
        Select Case intIDTipoDoc
            Case 1 'DDT
                ' The delivery note title comes from _IntestStampeDDT instead of a fixed string,
                ' unlike the other types.
                strNomeDocumento = _IntestStampeDDT() '"Documento di Trasporto"
            Case 2 'Fattura
                If strTipoFattura = "FIMM" Then
                    strNomeDocumento = "Fattura Immediata"
                ElseIf strTipoFattura = "FACC" Then
                    strNomeDocumento = "Fattura Accompagnatoria"
                ElseIf strTipoFattura = "FNDA" Then
                    strNomeDocumento = "Fattura Nota d'Addebito"
                End If

            Case 7 'Fattura Proforma
                strNomeDocumento = "Fattura Proforma"

            Case 9 'RICEVUTA FISCALE
                strNomeDocumento = "Ricevuta Fiscale"

        End Select
    End Sub


    ''' <summary>
    ''' Sets every layout field back to its configured value. PrintPage calls it first on each page
    ''' because the conversions there divide these same fields in place. Without the reload, the
    ''' second page would divide already converted values again: 50 becomes about 196.85 on page one
    ''' and about 775 on page two.
    ''' </summary>
    Public Sub LeggiImpostazioniParam()
        'Variabili Di Stile Letto da Funzione Mod_CreaFileConfigStampe
        _strStyleFont = _StyleFontPrint("All")
        _DImFont = _DimFontPrint("All")
        _strNomeFont = _NomeFontCaratterePrint("All")

        'LOGO
        bitLogoVisibile = _visOggettoInStampa("visLogoTop")
        xLogo = _XPosColStampa("xLogo")
        YLogo = _XPosColStampa("YLogo")
        HeightLogo = _XPosColStampa("HeightLogo")
        WidthLogo = _XPosColStampa("WidthLogo")
        'TIPO DOCUMENTO
        bitVisBordoEticTipoDoc = _visOggettoInStampa("VisBordoEticTipoDoc")
        bitVisEticTipoDoc = _visOggettoInStampa("VisEticTipoDoc")
        XRectTipoDoc = _XPosColStampa("xRectTipoDoc")
        YRectTipoDoc = _XPosColStampa("YRectTipoDoc")
        WidthTipoDoc = _XPosColStampa("WidthTipoDoc")
        HeightTipoDoc = _XPosColStampa("HeightTipoDoc")
        'NUMERO DOCUMENTO
        bitVisBordoEticNumDoc = _visOggettoInStampa("VisBordoEticNumDoc")
        bitVisEticNumDoc = _visOggettoInStampa("VisEticNumDoc")
        XRectNumDoc = _XPosColStampa("xRectNumDoc")
        YRectNumDoc = _XPosColStampa("YRectNumDoc")
        WidthNumDoc = _XPosColStampa("WidthNumDoc")
        HeightNumDoc = _XPosColStampa("HeightNumDoc")
        'DATA DOCUMENTO
        bitVisBordoEticDataDoc = _visOggettoInStampa("VisBordoEticDataDoc")
        bitVisEticDataDoc = _visOggettoInStampa("VisEticDataDoc")
        XRectDataDoc = _XPosColStampa("xRectDataDoc")
        YRectDataDoc = _XPosColStampa("YRectDataDoc")
        WidthDataDoc = _XPosColStampa("WidthDataDoc")
        HeightDataDoc = _XPosColStampa("HeightDataDoc")

        'DESTINATAIRO TOP
        bitVisBordoEticDestTop = _visOggettoInStampa("VisBordoEticDestTop")
        bitVisEticDestTop = _visOggettoInStampa("VisEticDestTop")
        XRectDestinatario = _XPosColStampa("xRectTopDestinatario")
        YRectDestinatario = _XPosColStampa("YRectTopDestinatario")
        WidthDestinatario = _XPosColStampa("WidthTopDestinatario")
        HeightDestinatario = _XPosColStampa("HeightTopDestinatario")
        'CODICE CLIENTE
        bitVisBordoEticCodCliente = _visOggettoInStampa("VisBordoEticCodCliente")
        bitVisEticCodCliente = _visOggettoInStampa("VisEticCodCliente")
        XRectCodCliente = _XPosColStampa("xRectCodCliente")
        YRectCodCliente = _XPosColStampa("YRectCodCliente")
        WidthCodCliente = _XPosColStampa("WidthCodCliente")
        HeightCodCliente = _XPosColStampa("HeightCodCliente")
        'PIVA
        bitVisBordoEticPiva = _visOggettoInStampa("VisBordoEticPiva")
        bitVisEticPiva = _visOggettoInStampa("VisEticPiva")
        XRectPiva = _XPosColStampa("xRectPiva")
        YRectPiva = _XPosColStampa("YRectPiva")
        WidthPiva = _XPosColStampa("WidthPiva")
        HeightPiva = _XPosColStampa("HeightPiva")
        'Codice Fiscale
        bitVisBordoEticCodFisc = _visOggettoInStampa("VisBordoEticCodFisc")
        bitVisEticCodFisc = _visOggettoInStampa("VisEticCodFisc")
        XRectCodFisc = _XPosColStampa("xRectCodFisc")
        YRectCodFisc = _XPosColStampa("YRectCodFisc")
        WidthCodFisc = _XPosColStampa("WidthCodFisc")
        HeightCodFisc = _XPosColStampa("HeightCodFisc")
        'NUMERO PAGINA
        bitVisBordoEticNPagina = _visOggettoInStampa("VisBordoEticNPagina")
        bitVisEticNPagina = _visOggettoInStampa("VisEticNPagina")
        XRectNPagina = _XPosColStampa("xRectNPagina")
        YRectNPagina = _XPosColStampa("YRectNPagina")
        WidthNPagina = _XPosColStampa("WidthNPagina")
        HeightNPagina = _XPosColStampa("HeightNPagina")
        'DESCR PAGAMENTO
        bitVisBordoEticDescrPag = _visOggettoInStampa("VisBordoEticDescrPag")
        bitVisEticDescrPag = _visOggettoInStampa("VisEticDescrPag")
        XRectDescrPag = _XPosColStampa("xRectDescrPag")
        YRectDescrPag = _XPosColStampa("YRectDescrPag")
        WidthDescrPag = _XPosColStampa("WidthDescrPag")
        HeightDescrPag = _XPosColStampa("HeightDescrPag")

        'BANCA
        bitVisBordoEticBanca = _visOggettoInStampa("VisBordoEticBanca")
        bitVisEticBanca = _visOggettoInStampa("VisEticBanca")
        XRectBanca = _XPosColStampa("xRectBanca")
        YRectBanca = _XPosColStampa("YRectBanca")
        WidthBanca = _XPosColStampa("WidthBanca")
        HeightBanca = _XPosColStampa("HeightBanca")

        'RIGA INTESTAZIONE CHIARA-SCURA
        bitVisIntestazioniColonne = _visOggettoInStampa("VisIntestazioniColonne")

        'RIGA INTESTAZIONE BORDO=SI-NO
        bitVisBordoDettagliColonne = _visOggettoInStampa("VisBordoDettagliColonne")

        'Y_DETTAGLI DOCUMENTO
        Y = _XPosColStampa("posYDettagli")
        ' The bottom of the detail area is reloaded here together with the heading row top and the
        ' column positions, so all three are converted from fresh values on each page.
        YDettagliDOcFinale = _XPosColStampa("posYDettagliFinale")

        xCodArt = _XPosColStampa("xCodArt")
        xDescr = _XPosColStampa("xDescr")
        xUm = _XPosColStampa("xUm")
        xQta = _XPosColStampa("xQta")
        xPrezzo = _XPosColStampa("xPrezzo")
        xSconto = _XPosColStampa("xSconto")
        xImporto = _XPosColStampa("xImporto")
        xCodIva = _XPosColStampa("xCodIva")
        xLineaVertDx = _XPosColStampa("xLineaVertDx")

        ' Kept in step with the field initializer, so a changed nRighePerStampa takes effect from
        ' the next page drawn.
        intNRIgaPerPagina = _ValParamIntegerPerStampa("nRighePerStampa") - 1

        'TOTALIZZAZIONI DOCUMENTO
        'TOT MERCE
        bitVisBordoTotMerce = _visOggettoInStampa("VisBordoTotMerce")
        bitVisEticTotMerce = _visOggettoInStampa("VisEticTotMerce")
        XRectTotMerce = _XPosColStampa("xRectTotMerce")
        YRectTotMerce = _XPosColStampa("YRectTotMerce")
        WidthTotMerce = _XPosColStampa("WidthTotMerce")
        HeightTotMerce = _XPosColStampa("HeightTotMerce")

        'TOT SCONTO
        bitVisBordoTotSconto = _visOggettoInStampa("VisBordoTotSconto")
        bitVisEticTotSconto = _visOggettoInStampa("VisEticTotSconto")
        XRectTotSconto = _XPosColStampa("xRectTotSconto")
        YRectTotSconto = _XPosColStampa("YRectTotSconto")
        WidthTotSconto = _XPosColStampa("WidthTotSconto")
        HeightTotSconto = _XPosColStampa("HeightTotSconto")

        'NETTO MERCE
        bitVisBordoNettoMerce = _visOggettoInStampa("VisBordoNettoMerce")
        bitVisEticNettoMerce = _visOggettoInStampa("VisEticNettoMerce")
        XRectNettoMerce = _XPosColStampa("xRectNettoMerce")
        YRectNettoMerce = _XPosColStampa("YRectNettoMerce")
        WidthNettoMerce = _XPosColStampa("WidthNettoMerce")
        HeightNettoMerce = _XPosColStampa("HeightNettoMerce")

        'TOT IMPONIBILE
        bitVisBordoTotImponibile = _visOggettoInStampa("VisBordoTotImponibile")
        bitVisEticTotImponibile = _visOggettoInStampa("VisEticTotImponibile")
        XRectTotImponibile = _XPosColStampa("xRectTotImponibile")
        YRectTotImponibile = _XPosColStampa("YRectTotImponibile")
        WidthTotImponibile = _XPosColStampa("WidthTotImponibile")
        HeightTotImponibile = _XPosColStampa("HeightTotImponibile")

        'TOT IMPOSTA
        bitVisBordoTotImposta = _visOggettoInStampa("VisBordoTotImposta")
        bitVisEticTotImposta = _visOggettoInStampa("VisEticTotImposta")
        XRectTotImposta = _XPosColStampa("xRectTotImposta")
        YRectTotImposta = _XPosColStampa("YRectTotImposta")
        WidthTotImposta = _XPosColStampa("WidthTotImposta")
        HeightTotImposta = _XPosColStampa("HeightTotImposta")

        'TOT DOCUMENTO
        bitVisBordoTotDoc = _visOggettoInStampa("VisBordoTotDoc")
        bitVisEticTotDoc = _visOggettoInStampa("VisEticTotDoc")
        XRectTotDoc = _XPosColStampa("xRectTotDoc")
        YRectTotDoc = _XPosColStampa("YRectTotDoc")
        WidthTotDoc = _XPosColStampa("WidthTotDoc")
        HeightTotDoc = _XPosColStampa("HeightTotDoc")

        'NOTE
        bitVisBordoNote = _visOggettoInStampa("VisBordoNote")
        bitVisEticNote = _visOggettoInStampa("VisEticNote")
        XRectNote = _XPosColStampa("xRectNote")
        YRectNote = _XPosColStampa("YRectNote")
        WidthNote = _XPosColStampa("WidthNote")
        HeightNote = _XPosColStampa("HeightNote")

        'RIEPIOLOGO CODICE IVA
        bitVisBordoCodIvaRiep = _visOggettoInStampa("VisBordoCodIvaRiep")
        bitVisCodIvaRiep = _visOggettoInStampa("VisCodIvaRiep")
        XRectCodIvaRiep = _XPosColStampa("xRectCodIvaRiep")
        YRectCodIvaRiep = _XPosColStampa("YRectCodIvaRiep")
        WidthCodIvaRiep = _XPosColStampa("WidthCodIvaRiep")
        HeightCodIvaRiep = _XPosColStampa("HeightCodIvaRiep")

        'RIEPIOLOGO IMPONIBILE
        bitVisBordoImponibileIvaRiep = _visOggettoInStampa("VisBordoImponibileIvaRiep")
        bitVisImponibileIvaRiep = _visOggettoInStampa("VisImponibileIvaRiep")
        XRectImponibileIvaRiep = _XPosColStampa("xRectImponibileIvaRiep")
        YRectImponibileIvaRiep = _XPosColStampa("YRectImponibileIvaRiep")
        WidthImponibileIvaRiep = _XPosColStampa("WidthImponibileIvaRiep")
        HeightImponibileIvaRiep = _XPosColStampa("HeightImponibileIvaRiep")

        'RIEPIOLOGO ALIQ IVA
        bitVisBordoAliqIvaRiep = _visOggettoInStampa("VisBordoAliqIvaRiep")
        bitVisAliqIvaRiep = _visOggettoInStampa("VisAliqIvaRiep")
        XRectAliqIvaRiep = _XPosColStampa("xRectAliqIvaRiep")
        YRectAliqIvaRiep = _XPosColStampa("YRectAliqIvaRiep")
        WidthAliqIvaRiep = _XPosColStampa("WidthAliqIvaRiep")
        HeightAliqIvaRiep = _XPosColStampa("HeightAliqIvaRiep")

        'RIEPIOLOGO IMPOSTA IVA
        bitVisBordoImpostaIvaRiep = _visOggettoInStampa("VisBordoImpostaIvaRiep")
        bitVisImpostaIvaRiep = _visOggettoInStampa("VisImpostaIvaRiep")
        XRectImpostaIvaRiep = _XPosColStampa("xRectImpostaIvaRiep")
        YRectImpostaIvaRiep = _XPosColStampa("YRectImpostaIvaRiep")
        WidthImpostaIvaRiep = _XPosColStampa("WidthImpostaIvaRiep")
        HeightImpostaIvaRiep = _XPosColStampa("HeightImpostaIvaRiep")

    End Sub
    ''' <summary>
    ''' Page setup edits the settings of PrintDocument1, and both direct printing and the preview
    ''' print that same document.
    ''' </summary>
    Private Sub Impostazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Impostazioni.Click
        'Imposta pagina.Click
        PageSetupDialog1.Document = PrintDocument1
        If PageSetupDialog1.ShowDialog = DialogResult.OK Then
            ' Assigned only when the user confirms, so cancelling keeps the previous page
            ' settings.
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If
    End Sub
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        ' Printing raises BeginPrint, then PrintPage once per page for as long as HasMorePages is
        ' True, then EndPrint, which resets the counters for the next job.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            'Se DialogResult restituisce il valore OK, l'utente ha selezionato le opzioni di
            'stampa desiderate e premuto Stampa.  Inoltre, se parte del documento non è 
            'compresa nel settore di stampa prescelto, una finestra di dialogo visualizzerà
            'un messaggio di errore con la richiesta all'utente di espandere o specificare
            'nuovamente un nuovo settore di stampa.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.Print()
        End If
    End Sub
    ''' <summary>
    ''' The preview renders its pages by running the same PrintPage handler. EndPrint resets the row
    ''' and page counters once rendering ends, so printing from the preview window starts again from
    ''' the first row.
    ''' </summary>
    Private Sub Anteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anteprima.Click
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Nothing is prepared here; the job state is reset in EndPrint instead, so the first job
    ''' relies on the field defaults.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
    End Sub
#Region " Gestione della Stampa "
    ''' <summary>
    ''' Draws one page and is called again for as long as it leaves HasMorePages True. On each page
    ''' it reloads and converts the layout, draws the logo and the header boxes, and prints up to
    ''' nRighePerStampa detail rows starting at row i. It then rules the columns and draws the
    ''' totals and the VAT summary.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim valore As String
        Dim valDouble As Double

        Dim drawFont As New Font("Arial Black", 18)
        Dim drawFontIntestazioni As New Font(_strNomeFont, 18, System.Drawing.FontStyle.Bold)
        ' The bold font is used for the column headings, drawFontTopDati for the header and totals
        ' boxes, and drawFontTopDettaglio for the row cells; all of them use the configured family
        ' and size.
        Dim drawFontTopTitoli As New Font(_strNomeFont, _DImFont, System.Drawing.FontStyle.Bold)
        Dim drawFontTopDati As New Font(_strNomeFont, _DImFont, System.Drawing.FontStyle.Regular)
        Dim drawFontTopDettaglio As New Font(_strNomeFont, _DImFont)
        Dim drawFontDettagli As New Font(_strNomeFont, _DImFont)
        Dim numRigheDaStamp As Integer

        ' Must run before the conversions below, which divide the freshly loaded values in place.
        LeggiImpostazioniParam()

        ' Every position and size is divided by 0.254, and every Y also gets Y_INCR_SALT. With
        ' YLogo = 10 the logo top lands at 39.37 on the first page; on later pages, with an offset
        ' of 39.37, it lands at 78.74.
        xLogo = xLogo / 0.254
        YLogo = (YLogo / 0.254) + Y_INCR_SALT
        HeightLogo = HeightLogo / 0.254
        WidthLogo = WidthLogo / 0.254

        XRectTipoDoc = XRectTipoDoc / 0.254
        YRectTipoDoc = (YRectTipoDoc / 0.254) + Y_INCR_SALT
        WidthTipoDoc = WidthTipoDoc / 0.254
        HeightTipoDoc = HeightTipoDoc / 0.254

        XRectNumDoc = XRectNumDoc / 0.254
        YRectNumDoc = (YRectNumDoc / 0.254) + Y_INCR_SALT
        WidthNumDoc = WidthNumDoc / 0.254
        HeightNumDoc = HeightNumDoc / 0.254

        XRectDataDoc = XRectDataDoc / 0.254
        YRectDataDoc = (YRectDataDoc / 0.254) + Y_INCR_SALT
        WidthDataDoc = WidthDataDoc / 0.254
        HeightDataDoc = HeightDataDoc / 0.254

        XRectDestinatario = XRectDestinatario / 0.254
        YRectDestinatario = (YRectDestinatario / 0.254) + Y_INCR_SALT
        WidthDestinatario = WidthDestinatario / 0.254
        HeightDestinatario = HeightDestinatario / 0.254

        XRectCodCliente = XRectCodCliente / 0.254
        YRectCodCliente = (YRectCodCliente / 0.254) + Y_INCR_SALT
        WidthCodCliente = WidthCodCliente / 0.254
        HeightCodCliente = HeightCodCliente / 0.254

        XRectPiva = XRectPiva / 0.254
        YRectPiva = (YRectPiva / 0.254) + Y_INCR_SALT
        WidthPiva = WidthPiva / 0.254
        HeightPiva = HeightPiva / 0.254

        XRectCodFisc = XRectCodFisc / 0.254
        YRectCodFisc = (YRectCodFisc / 0.254) + Y_INCR_SALT
        WidthCodFisc = WidthCodFisc / 0.254
        HeightCodFisc = HeightCodFisc / 0.254

        XRectNPagina = XRectNPagina / 0.254
        YRectNPagina = (YRectNPagina / 0.254) + Y_INCR_SALT
        WidthNPagina = WidthNPagina / 0.254
        HeightNPagina = HeightNPagina / 0.254

        XRectDescrPag = XRectDescrPag / 0.254
        YRectDescrPag = (YRectDescrPag / 0.254) + Y_INCR_SALT
        WidthDescrPag = WidthDescrPag / 0.254
        HeightDescrPag = HeightDescrPag / 0.254

        XRectBanca = XRectBanca / 0.254
        YRectBanca = (YRectBanca / 0.254) + Y_INCR_SALT
        WidthBanca = WidthBanca / 0.254
        HeightBanca = HeightBanca / 0.254

        ' Y is an Integer, so the converted top of the heading row is rounded: posYDettagli = 80
        ' gives 314.96, which is stored as 315.
        Y = (Y / 0.254) + Y_INCR_SALT
        YDettagliDOcFinale = (YDettagliDOcFinale / 0.254) + Y_INCR_SALT

        ' The column x positions get no offset, because only vertical coordinates move with
        ' Y_INCR_SALT.
        xCodArt = xCodArt / 0.254
        xDescr = xDescr / 0.254
        xUm = xUm / 0.254
        xQta = xQta / 0.254
        xPrezzo = xPrezzo / 0.254
        xSconto = xSconto / 0.254
        xImporto = xImporto / 0.254
        xCodIva = xCodIva / 0.254
        xLineaVertDx = xLineaVertDx / 0.254

        XRectTotMerce = XRectTotMerce / 0.254
        YRectTotMerce = (YRectTotMerce / 0.254) + Y_INCR_SALT
        WidthTotMerce = WidthTotMerce / 0.254
        HeightTotMerce = HeightTotMerce / 0.254

        XRectTotSconto = XRectTotSconto / 0.254
        YRectTotSconto = (YRectTotSconto / 0.254) + Y_INCR_SALT
        WidthTotSconto = WidthTotSconto / 0.254
        HeightTotSconto = HeightTotSconto / 0.254

        XRectNettoMerce = XRectNettoMerce / 0.254
        YRectNettoMerce = (YRectNettoMerce / 0.254) + Y_INCR_SALT
        WidthNettoMerce = WidthNettoMerce / 0.254
        HeightNettoMerce = HeightNettoMerce / 0.254

        XRectTotImponibile = XRectTotImponibile / 0.254
        YRectTotImponibile = (YRectTotImponibile / 0.254) + Y_INCR_SALT
        WidthTotImponibile = WidthTotImponibile / 0.254
        HeightTotImponibile = HeightTotImponibile / 0.254

        XRectTotImposta = XRectTotImposta / 0.254
        YRectTotImposta = (YRectTotImposta / 0.254) + Y_INCR_SALT
        WidthTotImposta = WidthTotImposta / 0.254
        HeightTotImposta = HeightTotImposta / 0.254

        XRectTotDoc = XRectTotDoc / 0.254
        YRectTotDoc = (YRectTotDoc / 0.254) + Y_INCR_SALT
        WidthTotDoc = WidthTotDoc / 0.254
        HeightTotDoc = HeightTotDoc / 0.254

        XRectNote = XRectNote / 0.254
        YRectNote = (YRectNote / 0.254) + Y_INCR_SALT
        WidthNote = WidthNote / 0.254
        HeightNote = HeightNote / 0.254

        XRectCodIvaRiep = XRectCodIvaRiep / 0.254
        YRectCodIvaRiep = (YRectCodIvaRiep / 0.254) + Y_INCR_SALT
        WidthCodIvaRiep = WidthCodIvaRiep / 0.254
        HeightCodIvaRiep = HeightCodIvaRiep / 0.254

        XRectImponibileIvaRiep = XRectImponibileIvaRiep / 0.254
        YRectImponibileIvaRiep = (YRectImponibileIvaRiep / 0.254) + Y_INCR_SALT
        WidthImponibileIvaRiep = WidthImponibileIvaRiep / 0.254
        HeightImponibileIvaRiep = HeightImponibileIvaRiep / 0.254

        XRectAliqIvaRiep = XRectAliqIvaRiep / 0.254
        YRectAliqIvaRiep = (YRectAliqIvaRiep / 0.254) + Y_INCR_SALT
        WidthAliqIvaRiep = WidthAliqIvaRiep / 0.254
        HeightAliqIvaRiep = HeightAliqIvaRiep / 0.254

        XRectImpostaIvaRiep = XRectImpostaIvaRiep / 0.254
        YRectImpostaIvaRiep = (YRectImpostaIvaRiep / 0.254) + Y_INCR_SALT
        WidthImpostaIvaRiep = WidthImpostaIvaRiep / 0.254
        HeightImpostaIvaRiep = HeightImpostaIvaRiep / 0.254

        Dim drawString As String
        Dim pageBounds As RectangleF
        Dim stringFormat As New StringFormat()

        ' The trimmed logo file name is looked up in the ImmagineLogo folder under the archive
        ' folder inside the program directory.
        strPathEFIleLogo = My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\ImmagineLogo\" & Trim(_nomeFileLogo)

        'VISUALIZZO IMMAGINE SOLO SE ESISTE IL FILE
        If IO.File.Exists(strPathEFIleLogo) Then
            'LOGO
            If bitLogoVisibile = True Then
                ' The image is loaded from disk on every page. The existence check above skips the
                ' logo when the file is missing, so printing goes on without it.
                Using imgLogo As Image = Image.FromFile(strPathEFIleLogo)
                    e.Graphics.DrawImage(imgLogo, xLogo, YLogo, WidthLogo, HeightLogo)
                End Using
            End If
        End If

        'DESTINATARIO TOP
        If bitVisEticDestTop = True Then
            ' Rectangle takes integer coordinates, so the converted Single values are rounded
            ' here, as in every box below.
            Dim rectEtihetta As New Rectangle(XRectDestinatario, YRectDestinatario, WidthDestinatario, HeightDestinatario)
            stringFormat.Alignment = StringAlignment.Near
            ' Queried again on every page, so each page repeats the customer block.
            Dim strDestinatario = RecuperaDestinatario(intIDDoc)
            e.Graphics.DrawString(strDestinatario, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)

            If bitVisBordoEticDestTop = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'TIPO DOCUMENTO
        If bitVisEticTipoDoc = True Then
            Dim rectEtihetta As New Rectangle(XRectTipoDoc, YRectTipoDoc, WidthTipoDoc, HeightTipoDoc)
            ' The shared stringFormat keeps whatever alignment was set last, so every box sets its
            ' own before drawing; the page number box switches it to Center.
            stringFormat.Alignment = StringAlignment.Near
            e.Graphics.DrawString(strNomeDocumento, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticTipoDoc = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'NUMERO DOCUMENTO
        If bitVisEticNumDoc = True Then
            Dim rectEtihetta As New Rectangle(XRectNumDoc, YRectNumDoc, WidthNumDoc, HeightNumDoc)
            stringFormat.Alignment = StringAlignment.Near
            ' Each header box runs its own scalar query for intIDDoc on every page. The text is
            ' drawn exactly as the query returns it, with no extra formatting.
            Dim strTopNumeroDocumentio = cl.sqlScalar_str("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(strTopNumeroDocumentio, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticNumDoc = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'DATA DOCUMENTO
        If bitVisEticDataDoc = True Then
            Dim rectEtihetta As New Rectangle(XRectDataDoc, YRectDataDoc, WidthDataDoc, HeightDataDoc)
            stringFormat.Alignment = StringAlignment.Near
            ' The date is drawn in whatever string form sqlScalar_str returns; no date format is
            ' applied here.
            Dim strTopNumeroDocumentio = cl.sqlScalar_str("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(strTopNumeroDocumentio, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticDataDoc = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'CODICE CLIENTE
        If bitVisEticCodCliente = True Then
            Dim rectEtihetta As New Rectangle(XRectCodCliente, YRectCodCliente, WidthCodCliente, HeightCodCliente)
            stringFormat.Alignment = StringAlignment.Near
            ' Two lookups are needed: first the customer ID from the document, then that
            ' customer's code from ANAGRAFICA.
            Dim IDAnagrafica As Integer = cl._sqlScalar_int("SELECT IDAnagrafica FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            Dim strCodCliente = cl.sqlScalar_str("SELECT Codice FROM ANAGRAFICA WHERE IDAnagrafica = '" & IDAnagrafica & "'")
            e.Graphics.DrawString(strCodCliente, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticCodCliente = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'PIVA
        If bitVisEticPiva = True Then
            Dim rectEtihetta As New Rectangle(XRectPiva, YRectPiva, WidthPiva, HeightPiva)
            stringFormat.Alignment = StringAlignment.Near
            Dim strPiva = cl.sqlScalar_str("SELECT Piva FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(strPiva, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticPiva = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'Codice Fiscale
        If bitVisEticCodFisc = True Then
            Dim rectEtihetta As New Rectangle(XRectCodFisc, YRectCodFisc, WidthCodFisc, HeightCodFisc)
            stringFormat.Alignment = StringAlignment.Near
            Dim ssCodFisc = cl.sqlScalar_str("SELECT CodiceFiscale FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(ssCodFisc, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticCodFisc = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'NUMERO PAGINA
        If bitVisEticNPagina = True Then
            Dim rectEtihetta As New Rectangle(XRectNPagina, YRectNPagina, WidthNPagina, HeightNPagina)
            stringFormat.Alignment = StringAlignment.Center
            ' Pagina counts finished pages and is only raised after the rows are printed, so the
            ' first page shows 1.
            Dim strCopiaPagina As String = Pagina + 1
            e.Graphics.DrawString(strCopiaPagina, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticNPagina = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'MODALITA PAGAMENTO
        If bitVisEticDescrPag = True Then
            Dim rectEtihetta As New Rectangle(XRectDescrPag, YRectDescrPag, WidthDescrPag, HeightDescrPag)
            stringFormat.Alignment = StringAlignment.Near
            Dim ssDescrPag = cl.sqlScalar_str("SELECT ModalitàPagamento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(ssDescrPag, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoEticDescrPag = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'BANCA
        If bitVisEticBanca = True Then
            Dim rectEtihetta As New Rectangle(XRectBanca, YRectBanca, WidthBanca, HeightBanca)
            stringFormat.Alignment = StringAlignment.Near
            Dim strBanca As String
            e.Graphics.DrawString(strBanca, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)

            If bitVisBordoEticBanca = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'INTESTAZIONE
        If bitVisIntestazioniColonne = True Then
            '1
            Dim rectIntestazioneCodArticolo As New Rectangle(xCodArt, Y, xDescr - xCodArt, drawFontTopTitoli.GetHeight)
            ' The eight heading cells sit side by side on row Y. Each is as wide as the gap to the
            ' next column x and as tall as the bold font's line height, and each always has a
            ' border, unlike the row cells. Example: xCodArt = 10 and xDescr = 40 become 39.37 and
            ' 157.48, giving a cell at x 39 with width 118.
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Cod.Articolo", drawFontTopTitoli, Brushes.Black, rectIntestazioneCodArticolo, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneCodArticolo)
            '2
            Dim rectIntestazioneDescr As New Rectangle(xDescr, Y, xUm - xDescr, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Descrizione", drawFontTopTitoli, Brushes.Black, rectIntestazioneDescr, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneDescr)
            '3
            Dim rectIntestazioneUM As New Rectangle(xUm, Y, xQta - xUm, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("U.M.", drawFontTopTitoli, Brushes.Black, rectIntestazioneUM, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneUM)
            '4
            Dim rectIntestazioneQta As New Rectangle(xQta, Y, xPrezzo - xQta, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Q.tà", drawFontTopTitoli, Brushes.Black, rectIntestazioneQta, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneQta)
            '5
            Dim rectIntestazionePrz As New Rectangle(xPrezzo, Y, xSconto - xPrezzo, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Prezzo", drawFontTopTitoli, Brushes.Black, rectIntestazionePrz, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazionePrz)
            '6
            Dim rectIntestazioneSc As New Rectangle(xSconto, Y, xImporto - xSconto, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Sc%", drawFontTopTitoli, Brushes.Black, rectIntestazioneSc, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneSc)
            '7
            Dim rectIntestazioneImp As New Rectangle(xImporto, Y, xCodIva - xImporto, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("Importo", drawFontTopTitoli, Brushes.Black, rectIntestazioneImp, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneImp)
            '8
            Dim rectIntestazioneCodIva As New Rectangle(xCodIva, Y, xLineaVertDx - xCodIva, drawFontTopTitoli.GetHeight)
            stringFormat.Alignment = StringAlignment.Center
            e.Graphics.DrawString("C.Iva", drawFontTopTitoli, Brushes.Black, rectIntestazioneCodIva, stringFormat)
            e.Graphics.DrawRectangle(Pens.Black, rectIntestazioneCodIva)

        End If

        ' The first row starts one bold-font line below Y, directly under the headings, whether or
        ' not the headings are shown.
        Dim xDettaglio As Integer = Y + drawFontTopTitoli.Height

        ' The bounds are evaluated once on entry, using the i left by the previous page. With 20
        ' rows per page, the first page covers rows 0 to 19 and leaves i at 20, and the next page
        ' starts there.
        For i = i To i + intNRIgaPerPagina
            ' Indexes past the last row still go through the loop and only clear HasMorePages, so
            ' the value left after the loop comes from the last index in the range.
            If i < dsDettgaliDOc.Tables(0).Rows.Count Then

                ' Measures all eight cells of row i first and leaves the tallest height in
                ' valAltezzaMaxCella. Every DisegnaRettangoli call for this row then uses that
                ' height, so the cells of a row share one height.
                Call _AltezzaMaxCelle(e, xCodArt, xDescr, xUm, xQta, xPrezzo, xSconto, xImporto, xCodIva, drawFontTopDettaglio, Y, i)

                'CODICE ARTICOLO
                valore = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("CodiceArticolo")
                ' Each value is assigned straight to a String, so a null in this column, as in the
                ' others, raises an InvalidCastException during the page.
                DisegnaRettangoli(e, xCodArt, xDettaglio, xDescr - xCodArt, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Near", "Near", "codart")

                'DESCRIZIONE
                valore = Trim(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("Descrizione"))
                ' The trimmed description may wrap over several lines within the column width; the
                ' row height measured beforehand already allows for the wrapped lines.
                DisegnaRettangoli(e, xDescr, xDettaglio, xUm - xDescr, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Near", "Near", "descrizione")

                'UNITà MISURA
                valore = Trim(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("UnitàMisura"))
                DisegnaRettangoli(e, xUm, xDettaglio, xQta - xUm, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Center", "Near")

                'QUANTITA
                valore = Trim(Format(CDec(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("Quantità")), RicavaFormattazioneNumeri(SQL_intNumDecQta)))
                ' Quantities use the decimals from SQL_intNumDecQta, while the price and amount
                ' cells below use SQL_intNumDecPrz together with the currency.
                DisegnaRettangoli(e, xQta, xDettaglio, xPrezzo - xQta, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Center", "Near")

                'PREZZO
                Dim valDEc As Decimal
                valDEc = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("PrezzoUnitario")
                valDouble = valDouble + CDbl(valDEc)
                valore = Format(valDEc, RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))
                ' Money cells are aligned Far (right) so their decimals line up; codes and
                ' descriptions are aligned Near, and short values are centred.
                DisegnaRettangoli(e, xPrezzo, xDettaglio, xSconto - xPrezzo, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Far", "Near")

                'SCONTO
                valore = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("Sconto1")
                DisegnaRettangoli(e, xSconto, xDettaglio, xImporto - xSconto, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Center", "Near")

                'IMPORTO
                Dim decImporto As Decimal = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("TotaleImponibile")
                valore = Format(decImporto, RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))
                DisegnaRettangoli(e, xImporto, xDettaglio, xCodIva - xImporto, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Far", "Near")

                'CODICE IVA
                Dim IDIVa As Single = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(i)("IDCodiceIva")
                ' The row stores a VAT code ID, and the cell shows the rate looked up for that ID
                ' rather than the ID itself.
                Dim AliqIva = SQL_RicavaAliqIva(IDIVa)
                valore = Format(AliqIva, RicavaFormattazioneNumeri(0))
                DisegnaRettangoli(e, xCodIva, xDettaglio, xLineaVertDx - xCodIva, valAltezzaMaxCella, drawFontTopDettaglio, valore, "Center", "Near")
                ' Moves down by the measured height of this row and clears it, so the next row is
                ' measured from zero instead of keeping this row's height.
                xDettaglio = xDettaglio + valAltezzaMaxCella
                valAltezzaMaxCella = 0
                ' A real row was printed, so another page is requested unless a later index in
                ' this range is past the end.
                e.HasMorePages = True
            Else
                ' Example with 20 rows per page and 45 rows: the third page prints rows 40 to 44,
                ' and indexes 45 to 59 set this to False, which ends the job. With exactly 40
                ' rows, the second page ends on the last row, and the check after the loop ends
                ' the job.
                e.HasMorePages = False 'caso non ha altre pagine quindi stampo TOTALIZZAZIONI altrimenti comando di print contina a incrementare la "PAGINA"
            End If
        Next
        If i >= dsDettgaliDOc.Tables(0).Rows.Count Then
            e.HasMorePages = False
        End If

        ' The offset set here only reaches the coordinates of the next page, when
        ' LeggiImpostazioniParam and the conversions above run again.
        If e.HasMorePages = True Then
            Y_INCR_SALT = _XPosColStampa("Y_IncrMargineSuper")
            ' A zero or negative configured value gives no offset; a value of 10 becomes about
            ' 39.37.
            If Y_INCR_SALT > 0 Then
                Y_INCR_SALT = Y_INCR_SALT / 0.254
            Else
                Y_INCR_SALT = 0
            End If
        End If

        ' The column lines run from just below the last printed row down to the configured bottom,
        ' so the empty part of the grid is still ruled on a short page.
        Dim YDettagliPFinale As Single = YDettagliDOcFinale
        If bitVisBordoDettagliColonne Then
            e.Graphics.DrawLine(Pens.Black, xCodArt, xDettaglio, xCodArt, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xDescr, xDettaglio, xDescr, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xUm, xDettaglio, xUm, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xQta, xDettaglio, xQta, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xPrezzo, xDettaglio, xPrezzo, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xSconto, xDettaglio, xSconto, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xImporto, xDettaglio, xImporto, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xCodIva, xDettaglio, xCodIva, YDettagliPFinale)
            e.Graphics.DrawLine(Pens.Black, xLineaVertDx, xDettaglio, xLineaVertDx, YDettagliPFinale)
            ' The closing line across the bottom of the detail area is drawn in red, from the
            ' first column to the right edge.
            e.Graphics.DrawLine(Pens.Red, xCodArt, YDettagliPFinale, xLineaVertDx, YDettagliPFinale) 'linea orizzontale fine dettaglio
        End If

        ' Raised after the rows but before the totals; the page number box was already drawn with
        ' the old value.
        Pagina += 1

        'TOTALE MERCE
        ' The goods total is the sum of the line amounts printed in the Importo column (0 for a
        ' document with no lines); the discount and net goods boxes start from it.
        Dim objTotMerce As Object = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Compute("SUM(TotaleImponibile)", "")
        Dim decTotMerce As Decimal = If(IsDBNull(objTotMerce), 0D, CDec(objTotMerce))
        If bitVisEticTotMerce = True Then
            Dim rectEtihetta As New Rectangle(XRectTotMerce, YRectTotMerce, WidthTotMerce, HeightTotMerce)
            stringFormat.Alignment = StringAlignment.Near
            ' Totals are formatted with two decimals and the currency through
            ' RicavaFormattazioneNumeri, whatever decimals the line items use.
            Dim strTotMerce As String = Format(decTotMerce, RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strTotMerce, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoTotMerce = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'TOTALE SCONTO
        If bitVisEticTotSconto = True Then
            Dim rectEtihetta As New Rectangle(XRectTotSconto, YRectTotSconto, WidthTotSconto, HeightTotSconto)
            stringFormat.Alignment = StringAlignment.Near
            Dim strTotSconto As String = Format(decTotMerce * cl._sqlScalar_dec("SELECT Sconto FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'") / 100, RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strTotSconto, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoTotSconto = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'NETTO MERCE
        If bitVisEticNettoMerce = True Then
            Dim rectEtihetta As New Rectangle(XRectNettoMerce, YRectNettoMerce, WidthNettoMerce, HeightNettoMerce)
            stringFormat.Alignment = StringAlignment.Near
            Dim strNettoMerce As String = Format(decTotMerce - decTotMerce * cl._sqlScalar_dec("SELECT Sconto FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'") / 100, RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strNettoMerce, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoNettoMerce = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'TOTALE IMPONIBILE
        If bitVisEticTotImponibile = True Then
            Dim rectEtihetta As New Rectangle(XRectTotImponibile, YRectTotImponibile, WidthTotImponibile, HeightTotImponibile)
            stringFormat.Alignment = StringAlignment.Near
            ' Taxable and tax totals come from the TotaleImponibile and TotaleIVA fields of the
            ' document row; they are not summed from the printed lines.
            Dim strTotImp As String = Format(cl._sqlScalar_dec("SELECT TotaleImponibile FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"), RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strTotImp, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoTotImponibile = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'TOTALE IMPOSTA
        If bitVisEticTotImposta = True Then
            Dim rectEtihetta As New Rectangle(XRectTotImposta, YRectTotImposta, WidthTotImposta, HeightTotImposta)
            stringFormat.Alignment = StringAlignment.Near
            Dim strTotImposta As String = Format(cl._sqlScalar_dec("SELECT TotaleIVA FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"), RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strTotImposta, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoTotImposta = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'TOTALE DOCUMENTO
        If bitVisEticTotDoc = True Then
            Dim rectEtihetta As New Rectangle(XRectTotDoc, YRectTotDoc, WidthTotDoc, HeightTotDoc)
            stringFormat.Alignment = StringAlignment.Near
            ' The document total box shows NettoAPagare from the document row.
            Dim strTot As String = Format(cl._sqlScalar_dec("SELECT NettoAPagare FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"), RicavaFormattazioneNumeri(2, _TipoValuta))
            e.Graphics.DrawString(strTot, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoTotDoc = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'NOTE
        If bitVisEticNote = True Then
            Dim rectEtihetta As New Rectangle(XRectNote, YRectNote, WidthNote, HeightNote)
            stringFormat.Alignment = StringAlignment.Near
            Dim strNote As String
            ' Notes may run over several lines, and anything taller than the box is clipped.
            strNote = cl.sqlScalar_str("SELECT NoteGeneriche FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            e.Graphics.DrawString(strNote, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoNote = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'DISEGNA RIEPILOGO CODICI IVA IN BASE DEI CARATTERI disponibili
        Dim dta = SQL_DSSommaAliquotaIVA(intIDDoc)

        Dim TotImp As Decimal
        Dim TotG As String

        Dim TotIva As Decimal
        Dim ivaG As String
        Dim aliquota As Decimal
        Dim aliquotaG As String
        Dim aliquotaIntG As String

        ' Builds four parallel multi-line strings with one line per VAT rate. Each pass appends to
        ' the previous string, since a String ignores the N format and Nothing formats as empty.
        ' With rows (rate 22, taxable 100, tax 22) and (10, 50, 5) and two decimals: TotG ends as
        ' 100.00 and 50.00 on two lines, ivaG as 22.00 and 5.00, and aliquotaIntG as 22 and 10.
        ' Separators follow the current culture.
        For ini = 0 To dta.Tables(0).Rows.Count - 1
            TotImp = dta.Tables(0).Rows(ini)("TotaleImponibile")
            TotG = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", TotG) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", TotImp) & vbNewLine

            TotIva = dta.Tables(0).Rows(ini)("TotaleImposta")
            ivaG = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ivaG) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", TotIva) & vbNewLine

            aliquota = dta.Tables(0).Rows(ini)("AliquotaIVA")
            ' aliquotaG uses the culture's default number of decimals for N, while aliquotaIntG
            ' uses none. The first string fills the VAT code summary box and the second fills the
            ' rate box.
            aliquotaG = String.Format("{0:N}", aliquotaG) & String.Format("{0:N}", aliquota) & vbNewLine
            aliquotaIntG = String.Format("{0:N0}", aliquotaIntG) & String.Format("{0:N0}", aliquota) & vbNewLine
        Next

        'RIEPILOGO COD. IVA
        If bitVisCodIvaRiep = True Then
            Dim rectEtihetta As New Rectangle(XRectCodIvaRiep, YRectCodIvaRiep, WidthCodIvaRiep, HeightCodIvaRiep)
            stringFormat.Alignment = StringAlignment.Near
            ' The VAT code summary box shows each rate with decimals, not the code ID.
            e.Graphics.DrawString(aliquotaG, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoCodIvaRiep = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If


        'RIEPILOGO IMPONIBILE
        If bitVisImponibileIvaRiep = True Then
            Dim rectEtihetta As New Rectangle(XRectImponibileIvaRiep, YRectImponibileIvaRiep, WidthImponibileIvaRiep, HeightImponibileIvaRiep)
            stringFormat.Alignment = StringAlignment.Near
            ' All four summary strings list their lines in the same row order, which is why the
            ' boxes need the same top and font for the lines to match up.
            e.Graphics.DrawString(TotG, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoImponibileIvaRiep = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'RIEPILOGO ALIQ IVA 
        If bitVisAliqIvaRiep = True Then
            Dim rectEtihetta As New Rectangle(XRectAliqIvaRiep, YRectAliqIvaRiep, WidthAliqIvaRiep, HeightAliqIvaRiep)
            stringFormat.Alignment = StringAlignment.Near
            ' The rate box uses the N0 string, so a rate with decimals is shown rounded to a whole
            ' number.
            e.Graphics.DrawString(aliquotaIntG, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoAliqIvaRiep = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        'RIEPILOGO IMPOSTA IVA
        If bitVisImpostaIvaRiep = True Then
            Dim rectEtihetta As New Rectangle(XRectImpostaIvaRiep, YRectImpostaIvaRiep, WidthImpostaIvaRiep, HeightImpostaIvaRiep)
            stringFormat.Alignment = StringAlignment.Near
            e.Graphics.DrawString(ivaG, drawFontTopDati, Brushes.Black, rectEtihetta, stringFormat)
            If bitVisBordoImpostaIvaRiep = True Then
                e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
            End If
        End If

        drawFont.Dispose()
        drawFontIntestazioni.Dispose()
        drawFontTopTitoli.Dispose()
        drawFontTopDati.Dispose()
        drawFontTopDettaglio.Dispose()
        drawFontDettagli.Dispose()

    End Sub
    ''' <summary>
    ''' Resets the job counters once printing or preview rendering ends, so the next job starts from
    ''' row 0 and page 1.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        Pagina = 0
        Y_INCR_SALT = 0
        Incrementale = 0
        Totale = 0
        ' i is also the For counter of PrintPage; without this reset, a later job would start past
        ' the last row and print no lines.
        i = 0
    End Sub
    ''' <summary>
    ''' Draws one row cell at the given position and width. The height comes from the shared
    ''' valAltezzaMaxCella, not from HeightRect, so this must be called after _AltezzaMaxCelle has
    ''' measured the same row.
    ''' </summary>
    Public Sub DisegnaRettangoli(e As System.Drawing.Printing.PrintPageEventArgs, xPos As Single, yPos As Single, _
                                 WidthRect As Single, HeightRect As Single, drawFont As Font, testo As String, _
                                 allineamentoOrizzontale As String, allinelamentoVerticale As String, Optional colonna As String = Nothing)
        Dim pageBounds As RectangleF
        Dim stringFormat As New StringFormat()
        Dim rect As Rectangle
        Dim rectTrasparente As Rectangle


        ' Alignment names other than Near, Far and Center leave the StringFormat default, which is
        ' Near.
        If allineamentoOrizzontale = "Near" Then
            stringFormat.Alignment = StringAlignment.Near
        ElseIf allineamentoOrizzontale = "Far" Then
            stringFormat.Alignment = StringAlignment.Far
        ElseIf allineamentoOrizzontale = "Center" Then
            stringFormat.Alignment = StringAlignment.Center
        End If

        If allinelamentoVerticale = "Near" Then
            stringFormat.LineAlignment = StringAlignment.Near
        ElseIf allinelamentoVerticale = "Far" Then
            stringFormat.LineAlignment = StringAlignment.Far
        ElseIf allinelamentoVerticale = "Center" Then
            stringFormat.LineAlignment = StringAlignment.Center
        End If

        Dim psouf As SizeF = New SizeF(WidthRect, 200)

        Dim chars As Integer
        Dim lines As Integer

        Dim sz As New SizeF
        sz = e.Graphics.MeasureString(testo, drawFont, psouf, stringFormat, chars, lines)

        Dim heightRealRect As Integer = sz.Height

        'DRAW RECT TESTO
        Dim rectEtihetta As New Rectangle(xPos, yPos, WidthRect, valAltezzaMaxCella)
        ' The text is drawn inside the shared row height, so it wraps at the column width and
        ' anything taller is clipped.
        e.Graphics.DrawString(testo, drawFont, Brushes.Black, rectEtihetta, stringFormat)

        ' The same flag also decides whether PrintPage draws the vertical column lines and the
        ' closing red line.
        If bitVisBordoDettagliColonne Then
            e.Graphics.DrawRectangle(Pens.Black, rectEtihetta)
        Else
            ' With borders off, the cell is outlined with a transparent pen, which leaves nothing
            ' visible on the page.
            e.Graphics.DrawRectangle(Pens.Transparent, rectEtihetta)
        End If


    End Sub
    ''' <summary>
    ''' Measures the eight cells of row numRiga using the same values and formats that PrintPage
    ''' then draws, so the measured heights match the drawn text. Each _CalcolaintHeight call raises
    ''' valAltezzaMaxCella to the tallest cell so far. Because the result lives in that shared
    ''' field, the field must be 0 when a new row starts.
    ''' </summary>
    Public Sub _AltezzaMaxCelle(e As System.Drawing.Printing.PrintPageEventArgs, xCodArt As Single, xDescr As Single, _
                                xUm As Single, xQta As Single, xPrezzo As Single, xSconto As Single, _
                                xImporto As Single, xCodIva As Single, drawFont As Font, Y As Integer, numRiga As Integer)
        Dim valore As String
        Dim valDouble As Double

        'CODICE ARTICOLO
        valore = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("CodiceArticolo")
        ' The formats here must stay identical to those in PrintPage; a different format could
        ' wrap differently and give a row height that does not fit the drawn text.
        _CalcolaintHeight(e, xCodArt, Y, xDescr - xCodArt, drawFont.Height, drawFont, valore, "Near", "Near", "codart")

        'DESCRIZIONE
        valore = Trim(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("Descrizione"))
        _CalcolaintHeight(e, xDescr, Y, xUm - xDescr, drawFont.Height, drawFont, valore, "Near", "Near", "descrizione")

        'UNITà MISURA
        valore = Trim(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("UnitàMisura"))
        _CalcolaintHeight(e, xUm, Y, xQta - xUm, drawFont.Height, drawFont, valore, "Center", "Near")

        'QUANTITA
        valore = Trim(Format(CDec(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("Quantità")), RicavaFormattazioneNumeri(SQL_intNumDecQta)))
        _CalcolaintHeight(e, xQta, Y, xPrezzo - xQta, drawFont.Height, drawFont, valore, "Center", "Near")

        'PREZZO
        valore = Format(CDec(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("PrezzoUnitario")), RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))
        _CalcolaintHeight(e, xPrezzo, Y, xSconto - xPrezzo, drawFont.Height, drawFont, valore, "Far", "Near")

        'SCONTO
        valore = dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("Sconto1")
        _CalcolaintHeight(e, xSconto, Y, xImporto - xSconto, drawFont.Height, drawFont, valore, "Center", "Near")

        'IMPORTO
        valore = Format(CDec(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("TotaleImponibile")), RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))
        _CalcolaintHeight(e, xImporto, Y, xCodIva - xImporto, drawFont.Height, drawFont, valore, "Far", "Near")

        'CODICE IVA
        valore = Format(SQL_RicavaAliqIva(dsDettgaliDOc.Tables("TabDocumenti_Dettaglio").Rows(numRiga)("IDCodiceIva")), RicavaFormattazioneNumeri(0))
        _CalcolaintHeight(e, xCodIva, Y, xLineaVertDx - xCodIva, drawFont.Height, drawFont, valore, "Center", "Near")

        ' Also copies the row height into _valAltezzaCelleDXettegli; the drawing code itself reads
        ' valAltezzaMaxCella.
        _valAltezzaCelleDXettegli = valAltezzaMaxCella
    End Sub
    ''' <summary>
    ''' Measures how tall testo is when wrapped to WidthRect and raises valAltezzaMaxCella if it is
    ''' taller. Only the width, font, text and alignments affect the result; the position and
    ''' HeightRect play no part.
    ''' </summary>
    Public Sub _CalcolaintHeight(e As System.Drawing.Printing.PrintPageEventArgs, xPos As Single, yPos As Single, _
                                 WidthRect As Single, HeightRect As Single, drawFont As Font, testo As String, _
                                 allineamentoOrizzontale As String, allinelamentoVerticale As String, Optional colonna As String = Nothing)
        Dim pageBounds As RectangleF
        Dim stringFormat As New StringFormat()
        If allineamentoOrizzontale = "Near" Then
            stringFormat.Alignment = StringAlignment.Near
        ElseIf allineamentoOrizzontale = "Far" Then
            stringFormat.Alignment = StringAlignment.Far
        ElseIf allineamentoOrizzontale = "Center" Then
            stringFormat.Alignment = StringAlignment.Center
        End If

        If allinelamentoVerticale = "Near" Then
            stringFormat.LineAlignment = StringAlignment.Near
        ElseIf allinelamentoVerticale = "Far" Then
            stringFormat.LineAlignment = StringAlignment.Far
        ElseIf allinelamentoVerticale = "Center" Then
            stringFormat.LineAlignment = StringAlignment.Center
        End If

        Dim psouf As SizeF = New SizeF(WidthRect, 200)

        Dim chars As Integer
        Dim lines As Integer

        Dim sz As New SizeF
        ' MeasureString wraps the text at the given width inside a layout area 200 units tall, so
        ' a very long text is measured only up to that height.
        sz = e.Graphics.MeasureString(testo, drawFont, psouf, stringFormat, chars, lines)

        ' The height is rounded to an Integer: 14.6 becomes 15 and 29.2 becomes 29.
        Dim heightRealRect As Integer = sz.Height

        ' 0 means no cell of this row has been measured yet, and PrintPage clears the field after
        ' each row. With cell heights of 15, 29 and 15, the row ends at 29.
        If valAltezzaMaxCella = 0 Then
            valAltezzaMaxCella = heightRealRect
        Else
            If heightRealRect > valAltezzaMaxCella Then
                valAltezzaMaxCella = heightRealRect
            Else
                heightRealRect = valAltezzaMaxCella
            End If
        End If

    End Sub
#End Region
    ''' <summary>
    ''' Opens the layout configuration window modally, owned by this form. Nothing here reloads the
    ''' settings, because PrintPage rereads them at the start of every page.
    ''' </summary>
    Private Sub btnParametri_Click(sender As System.Object, e As System.EventArgs) Handles btnParametri.Click
        Dim configPrint As New frmConfigPrint
        configPrint.Owner = Me
        configPrint.ShowDialog()
    End Sub
End Class
