''' <summary>
''' Impostazioni dei preventivi di vendita (tipo 6) nel file ConfigPreventivi.xml: colonne, prezzi
''' ivati e le due opzioni di stampa (nascondi intestazione azienda, nascondi totali ivati), che
''' partono spente.
''' </summary>
Module Mod_CreaFileCfgPreventivi

    Private Const ConfigXmlFilePrev As String = "\ConfigPreventivi.xml"

    Public Function _MostraColInPrev(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFilePrev, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInPrev(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFilePrev, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInPREV() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFilePrev)
    End Function

    Public Sub _Agg_VisPrezziIvati_PREV(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFilePrev, bitMostra)
    End Sub

    ''' <summary>
    ''' True = l'intestazione dell'azienda non si stampa nei preventivi.
    ''' </summary>
    Public Function _MostrabitVisIntestazioneAziendaInPrev() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFilePrev, "NascondiIntestazioneAzienda", False)
    End Function

    ''' <summary>
    ''' Scrive l'opzione letta da _MostrabitVisIntestazioneAziendaInPrev (Form_Impostazioni la
    ''' salva nel ramo dei preventivi).
    ''' </summary>
    Public Sub _Agg_bitVisIntestazioneAziendaInFatt(ByVal bitValore As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFilePrev, "NascondiIntestazioneAzienda", bitValore)
    End Sub

    ''' <summary>
    ''' True = i totali ivati non si stampano nei preventivi.
    ''' </summary>
    Public Function _MostraTotIvatiInStampaPrev() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFilePrev, "NascondiTotaliIvati", False)
    End Function

    Public Sub _Agg_MostraTotIvatiInStampaPrev(ByVal bitValore As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFilePrev, "NascondiTotaliIvati", bitValore)
    End Sub

End Module
