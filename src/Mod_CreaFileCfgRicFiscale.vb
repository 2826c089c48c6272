''' <summary>
''' Impostazioni delle ricevute fiscali (tipo 9) nel file ConfigRicevuteFiscali.xml: colonne e
''' prezzi ivati.
''' </summary>
Module Mod_CreaFileCfgRicFiscale

    ''' <summary>
    ''' Every member passes this name to the shared helpers, keeping fiscal-receipt settings apart
    ''' from other document files.
    ''' </summary>
    Private Const ConfigXmlFileRicFisc As String = "\ConfigRicevuteFiscali.xml"

    Public Function _MostraColInRicFIscale(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileRicFisc, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInRicFIscale(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileRicFisc, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInRicFisc() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileRicFisc)
    End Function

    ''' <summary>
    ''' No key is passed here; the file name alone selects the setting, which
    ''' _MostraPrzIvatiInRicFisc reads from the same file.
    ''' </summary>
    Public Sub _Agg_VisPrezziIvati_RicFisc(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileRicFisc, bitMostra)
    End Sub

End Module
