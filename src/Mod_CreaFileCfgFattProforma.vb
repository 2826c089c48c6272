''' <summary>
''' Impostazioni delle fatture proforma (tipo 7) nel file ConfigFattProforma.xml: colonne e prezzi
''' ivati.
''' </summary>
Module Mod_CreaFileCfgFattProforma

    Private Const ConfigXmlFileProforma As String = "\ConfigFattProforma.xml"

    Public Function _MostraColInFattProforma(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileProforma, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInFattProforma(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileProforma, nomeColonna, bitMostra)
    End Sub

    ''' <summary>
    ''' Colonna del prezzo di acquisto nelle proforma: la stessa chiave vis_prezzoAcquisto che
    ''' _Agg_MostraColInFattProforma scrive per la riga "Prezzo Acquisto".
    ''' </summary>
    Public Function _MostraColPrzAcqInFattProforma() As Boolean
        Return _MostraColInFattProforma("vis_prezzoAcquisto")
    End Function

    Public Function _MostraPrzIvatiInFattProforma() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileProforma)
    End Function

    Public Sub _Agg_VisPrezziIvati_FattProforma(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileProforma, bitMostra)
    End Sub

End Module
