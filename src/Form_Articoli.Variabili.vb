Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tipo del documento che ha aperto la scheda articolo (1 DDT, 2/7/9 fatture, 16 scheda
    ''' intervento, ...): lo impostano i chiamanti con frm.intTipoDocAttivo prima di mostrarla, e
    ''' AggiungiInDoc lo legge per sapere in quale form inserire l'articolo scelto.
    ''' </summary>
    Public intTipoDocAttivo As Integer

    'contatore dei barcode generati per lo stock articoli (0 = da rileggere da TAB_PARAMETRI)
    Dim intLastCountBarcodeStockArticoli As Integer
    'barcode prodotto da BckWorker_AutoGeneraBarcode e scritto in txtBarcode a fine lavoro
    Dim _BarcodeGenerato As String
    'data corrente (anno/mese/giorno) usata dai filtri dei costi fornitore
    Dim strData As String

    'numero di aperture delle schede: ogni scheda carica i suoi dati solo alla prima apertura
    Dim intNUmApertureSkTabBarcode As Integer
    Dim intNUmApertureSkTabCosti As Integer
    Dim intNUmApertureSkTabStatistiche As Integer
    Dim intNUmApertureSkTabSerialiLotti As Integer
    Dim intNUmApertureSkTabProduzione As Integer
    Dim intNUmApertureSkTabTaglieEColori As Integer
    Dim intNumAperturaSkImmaginiProdotto As Integer

    'conti di acquisto e vendita associati all'articolo
    Dim _intIDContoAcq As Integer
    Dim _intIDContoVend As Integer
    Dim _CodContropartitaAcq As String
    Dim _TipologiaAcq As String
    Dim _strDescrizioneContoAcq As String
    Dim _CodContropartitaVen As String
    Dim _TipologiaVen As String
    Dim _strDescrizioneContoV As String

    'valori letti da BackgroundWorker_CaricoMag e mostrati a fine lavoro
    Dim _TotResoAFornitore As Single
    Dim _TotResoDalCLiente As Single
    Dim _TotGiacenza As Single
    Dim _TotOrdinata As Single
    Dim _TotImpegnata As Single
    Dim _valPrezzoMedioAcq As Single
    Dim _valPrezzoUltimo As Single
    Dim _dteDataPrimoCarico As DateTime
    Dim _dteDataUltimoCarico As DateTime
    Dim _dteDataUltimoScarico As DateTime
    Dim _valQtaCaricataAcquistata As Decimal
    Dim _valQtaScaricataVenduta As Decimal
    Dim _valImpTotAcquistato As Decimal
    Dim _valImpTotAcquistatoIvato As Decimal
    Dim _valImpTotVenduto As Decimal
    Dim _valImpTotVendutoIvato As Decimal

End Class
