''' <summary>
''' Impostazioni delle fatture di vendita (tipo 2) nel file ConfigFatture.xml: colonne della griglia
''' dettagli, prezzi ivati e listino predefinito. Il motore di lettura/scrittura è
''' Mod_CreaFileCfgDocumenti.
''' </summary>
Module Mod_CreaFileCfgFatture

    Private Const ConfigXmlFileFatture As String = "\ConfigFatture.xml"

    Public Function _MostraColInFattureV(ByVal nomeColonna As String) As Boolean
        Return LeggiColonnaCfgDoc(ConfigXmlFileFatture, nomeColonna)
    End Function

    Public Sub _Agg_MostraColInFattureV(ByVal nomeColonna As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileFatture, nomeColonna, bitMostra)
    End Sub

    Public Function _MostraPrzIvatiInFattureV() As Boolean
        Return LeggiPrezziIvatiCfgDoc(ConfigXmlFileFatture)
    End Function

    Public Sub _Agg_VisPrezziIvati_Fatture(ByVal bitMostra As Boolean)
        ScriviPrezziIvatiCfgDoc(ConfigXmlFileFatture, bitMostra)
    End Sub

    ''' <summary>
    ''' Se attivo, le nuove fatture partono con il listino _IDListinoPredefInFatt; parte spento.
    ''' </summary>
    Public Function _AttivaListinoPrefefInFattura() As Boolean
        Return LeggiBoolCfgDoc(ConfigXmlFileFatture, "AttivaListinoPredef", False)
    End Function

    Public Sub _Agg_AttivaListinoPrefefInFattura(ByVal bitAttiva As Boolean)
        ScriviBoolCfgDoc(ConfigXmlFileFatture, "AttivaListinoPredef", bitAttiva)
    End Sub

    ''' <summary>
    ''' IDListino del listino predefinito delle fatture; 0 quando non impostato.
    ''' </summary>
    Public Function _IDListinoPredefInFatt() As Integer
        Dim testo As String = LeggiParametroCfgDoc(ConfigXmlFileFatture, "IDListinoPredef", "0")
        Dim valore As Integer
        If Integer.TryParse(Trim(testo), valore) Then Return valore
        Return 0
    End Function

    ''' <summary>
    ''' Accetta il SelectedValue della combo dei listini; un valore vuoto o assente salva 0.
    ''' </summary>
    Public Sub _Agg_IDListinoPredefInFatt(ByVal IDListino As Object)
        Dim valore As Integer = 0
        If IDListino IsNot Nothing AndAlso Not IsDBNull(IDListino) AndAlso IsNumeric(IDListino) Then valore = CInt(IDListino)
        ScriviParametroCfgDoc(ConfigXmlFileFatture, "IDListinoPredef", CStr(valore))
    End Sub

End Module
