''' <summary>
''' Impostazioni degli ordini ai fornitori (tipo 4) nel file ConfigOrdiniAcquisto.xml: colonne e
''' prezzi ivati.
''' </summary>
Module Mod_CreaFileCfgOrdiniAcq

    ''' <summary>
    ''' Every member passes this name to the shared helpers, keeping supplier-order settings in
    ''' their own file.
    ''' </summary>
    Private Const ConfigXmlFileOrdAcq As String = "\ConfigOrdiniAcquisto.xml"

    Public Function _MostraColInOrdineAcq(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileOrdAcq, nomeColonna)
    End Function

    ''' <summary>
    ''' The column name is the key, so _MostraColInOrdineAcq must be called with the identical
    ''' string to read it back.
    ''' </summary>
    Public Sub _Agg_MostraColInOrdineAcq(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileOrdAcq, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInOrdiniAcq() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileOrdAcq)
    End Function

    Public Sub _Agg_VisPrezziIvati_ORDACQ(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileOrdAcq, bitMostra)
    End Sub

End Module
