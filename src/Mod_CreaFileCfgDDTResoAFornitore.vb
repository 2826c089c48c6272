''' <summary>
''' Colonne della griglia dettagli dei documenti di reso al fornitore (tipo 14) nel file
''' ConfigDDTResoAFornitore.xml. I prezzi ivati del tipo 14 restano in ConfigGenerale.xml
''' (_MostraPrezziIvatiInDoc(14)).
''' </summary>
Module Mod_CreaFileCfgDDTResoAFornitore

    Private Const ConfigXmlFileResoForn As String = "\ConfigDDTResoAFornitore.xml"

    Public Function _MostraColInDDTResoAFornitore(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileResoForn, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInDDTResoAFornitore(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileResoForn, nomeColonna, bitMostra)
    End Sub

End Module
