Imports ObveVik.frmArtSottoscortaPerOrdine
Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    ''' <summary>
    ''' Instance field that starts as True each time a new window is created, so every window opens
    ''' with this flag in the same state.
    ''' </summary>
    Dim ripetimessaggioStessoFornitore As Boolean = True
    ''' <summary>
    ''' Variabile che conterrà il numero delle celle da nascondere in caso di campagna
    ''' </summary>
    Dim ArrayColonneDaNascondere() As String = {"Col_SelezionaInDg", "Col_nPos", "colIDBuono", "IDDocumento", "NumDoc", "Col_InVisione", "colIDDicIntento", "Listino", "PrzUnit4dec", "IDCentroDiCosto", "IDarticolo", "IDCodIva", "Anno", "IDCategorie", "IDTipoConto", "IDTaglia", "IDColore", "IDDocIncluso", "IDTipoDocIncluso", "IDTipologiaArt", "IdFornRiferimento", "colIDMagazzino", "SerialeLotto", "DataScadLotto", "DataProdLotto", "ModArticolo", "col_quantitàMinima", "col_quantitàOrdinata", "Quantità", "Giacenza", "NomeFornitoreRif", "col_ModArticolo", "StoricoPrezzi", "col_ProvvigioneFissa", "colNumProtocollo", "colDataRicevuta"}

    ''' <summary>
    ''' Collection caricata dalla schermata frmArtSottoScorta che contiene gli articoli da mettere in sottoscorta ... ciò avviene dal click sull'immagine...
    ''' </summary>
    Public collectionArtInSottoscorta As New Collection

    ''' <summary>
    ''' InitializeComponent builds the grid, its columns and the other controls. Any code that
    ''' touches the column fields must run after it, because until then they are Nothing. Field
    ''' initializers such as the hidden-column array and the collection run before this body, so
    ''' they are already set during InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, and managed objects are
            ' left alone. The container can be Nothing if the form never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and the child controls, so it must run
            ' on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
