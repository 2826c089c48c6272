''' <summary>
''' Impostazioni dei documenti di acquisto con carico (fattura con carico tipo 10, DDT fornitore
''' tipo 11, carichi e scarichi non fiscali) nel file ConfigRegFattCarico.xml: colonne della griglia,
''' prezzi ivati della fattura con carico e aggiornamento automatico dei prezzi di acquisto.
''' </summary>
Module Mod_CreaFileCfgRegFattCarico

    Private Const ConfigXmlFileRegFattCarico As String = "\ConfigRegFattCarico.xml"

    Public Function _MostraColInFattAcq(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileRegFattCarico, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInFattAcq(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileRegFattCarico, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInFattCarico() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileRegFattCarico)
    End Function

    Public Sub _Agg_VisPrezziIvati_FattCarico(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileRegFattCarico, bitMostra)
    End Sub

    ''' <summary>
    ''' Stato iniziale dell'opzione "aggiorna prezzi fornitore" dei documenti di acquisto; parte
    ''' spento, così nessun prezzo cambia senza che l'utente lo chieda.
    ''' </summary>
    Public Function _bitImpostaPrzAcqAutomatic() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFileRegFattCarico, "ImpostaPrzAcqAutomatico", False)
    End Function

    Public Sub _Agg_ImpostaPrzAcqAutomatic(ByVal bitImposta As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileRegFattCarico, "ImpostaPrzAcqAutomatico", bitImposta)
    End Sub

End Module
