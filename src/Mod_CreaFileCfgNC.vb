''' <summary>
''' Impostazioni delle note di credito ai clienti (tipo 12) nel file ConfigNC.xml: colonne e prezzi
''' ivati.
''' </summary>
Module Mod_CreaFileCfgNC

    Private Const ConfigXmlFileNC As String = "\ConfigNC.xml"

    Public Function _MostraColInFattureNC(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileNC, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInFattureNC(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileNC, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInNC() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileNC)
    End Function

    Public Sub _Agg_VisPrezziIvati_NC(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileNC, bitMostra)
    End Sub

End Module
