''' <summary>
''' Impostazioni dei DDT di vendita (tipo 1) nel file ConfigDDT.xml: colonne della griglia dettagli
''' (anche le opzioni par_HiddenScadLotto e par_HiddenDataProdLotto) e prezzi ivati.
''' </summary>
Module Mod_CreaFileCfgDDT

    Private Const ConfigXmlFileDDT As String = "\ConfigDDT.xml"

    Public Function _MostraColInDDT(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileDDT, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInDDT(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileDDT, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInDDT() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileDDT)
    End Function

    Public Sub _Agg_VisPrezziIvati_DDT(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileDDT, bitMostra)
    End Sub

End Module
