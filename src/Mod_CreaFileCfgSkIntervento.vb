''' <summary>
''' Impostazioni delle schede di intervento (tipo 16) nel file ConfigSkIntervento.xml: colonne e
''' prezzi ivati.
''' </summary>
Module Mod_CreaFileCfgSkIntervento

    ''' <summary>
    ''' Every member passes this name to the shared helpers, keeping intervention-sheet settings in
    ''' a file of their own.
    ''' </summary>
    Private Const ConfigXmlFileSkInterv As String = "\ConfigSkIntervento.xml"

    Public Function _MostraColInSKInterv(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileSkInterv, nomeColonna)
    End Function

    ''' <summary>
    ''' The flag is stored under the column name itself, so the caller must use the same spelling
    ''' that _MostraColInSKInterv later reads.
    ''' </summary>
    Public Sub _Agg_MostraColInSKInterv(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileSkInterv, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInSkInterv() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileSkInterv)
    End Function

    Public Sub _Agg_VisPrezziIvati_SkInterv(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileSkInterv, bitMostra)
    End Sub

End Module
