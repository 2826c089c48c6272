Partial Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ' Variabili Inserimento Manuale da tastiera: nomi delle colonne di ARTICOLI con il suffisso
    ' di GetHddID, impostati in SelezionaTipoDoc.
    Dim strCodHD As String
    Dim Col_seleziona As String
    Dim Col_InsQtà As String
    Dim Col_InsPrzImp As String
    Dim Col_InsPrzIvato As String
    Dim Col_InsSc1 As String
    Dim Col_InsSc2 As String
    Dim Col_InsSc3 As String

    ' usata per sapere se è stata selezionata la visualizzazione della giacenza
    Dim bitMostraGiacenza As Boolean

    ' Documento aperto (IDDocumento di TabDocumenti), 0 per un documento nuovo
    Public intIDFattura As Integer

    ' Variabili Modifica Riga del Dettaglio
    Public numRIgaDaMdificare As Integer
    ' Variabili Sconti Forn
    Public valSc1Forn As Single
    Public valSc2Forn As Single
    Public valSc3Forn As Single

    ' Codici a barre già letti nel documento
    Private _ArrayBarcode As New ArrayList

    ' Scelta sulle rate fatta nel messaggio di aggiornamento rate al salvataggio
    Public _ChooseAggRate As String

    ' Date del documento come lette dal database, per riconoscere le modifiche
    Private _dataRegistrazioneOriginale As Date?
    Private _dataDocumentoFornitoreOriginale As Date?

End Class
