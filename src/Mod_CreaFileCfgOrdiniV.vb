''' <summary>
''' Impostazioni degli ordini dei clienti (tipo 5) nel file ConfigOrdiniVendita.xml: colonne, prezzi
''' ivati e le due opzioni di stampa (nascondi intestazione azienda, nascondi totali ivati).
''' </summary>
Module Mod_CreaFileCfgOrdiniV

    Private Const ConfigXmlFileOrdV As String = "\ConfigOrdiniVendita.xml"

    Public Function _MostraColInOrdineV(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileOrdV, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInOrdineV(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileOrdV, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInOrdiniV() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileOrdV)
    End Function

    Public Sub _Agg_VisPrezziIvati_ORDV(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileOrdV, bitMostra)
    End Sub

    ''' <summary>
    ''' True = l'intestazione dell'azienda non si stampa negli ordini dei clienti.
    ''' </summary>
    Public Function _MostrabitVisIntestazioneAziendaInOrdiniV() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFileOrdV, "NascondiIntestazioneAzienda", False)
    End Function

    Public Sub _Agg_bitVisIntestazioneAziendaInOrdiniV(ByVal bitValore As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileOrdV, "NascondiIntestazioneAzienda", bitValore)
    End Sub

    ''' <summary>
    ''' True = i totali ivati non si stampano negli ordini dei clienti.
    ''' </summary>
    Public Function _MostraTotIvatiInOrdiniV() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFileOrdV, "NascondiTotaliIvati", False)
    End Function

    Public Sub _Agg_MostraTotIvatiInStampaOrdiniV(ByVal bitValore As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileOrdV, "NascondiTotaliIvati", bitValore)
    End Sub

End Module
