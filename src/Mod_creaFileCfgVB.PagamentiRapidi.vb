''' <summary>
''' I quattro pulsanti di pagamento rapido della vendita a banco: per ogni pulsante l'ID della
''' modalità di pagamento (IDModPagRapido1..4) e la descrizione mostrata (DescrModPagRapido1..4),
''' salvati in configVbanco.xml con il motore di Mod_CreaFileCfgDocumenti. Un pulsante non
''' configurato ha ID 0 e descrizione vuota.
''' </summary>
Partial Module Mod_creaFileCfgVB

    ''' <summary>
    ''' Builds the key by appending the button number as text, so button 3 reads "IDModPagRapido3";
    ''' the number is not range-checked here, and the wrappers below only pass 1 to 4.
    ''' </summary>
    Private Function LeggiIDModPagRapido(ByVal numPulsante As Integer) As Integer
        ' Every accessor in this file calls VerificaEsistenzaFileConfigVB before it reads or
        ' writes ConfigXmlFileVB.
        VerificaEsistenzaFileConfigVB()
        Dim testo As String = LeggiParametroCfgDoc(ConfigXmlFileVB, "IDModPagRapido" & numPulsante, "0")
        Dim valore As Integer
        ' Surrounding spaces are trimmed before parsing, and text that is still not an integer,
        ' such as "abc" or "2.5", returns 0 instead of throwing.
        If Integer.TryParse(Trim(testo), valore) Then Return valore
        Return 0
    End Function

    ''' <summary>
    ''' The description is returned exactly as stored, with no trimming, unlike the ID.
    ''' </summary>
    Private Function LeggiDescrModPagRapido(ByVal numPulsante As Integer) As String
        VerificaEsistenzaFileConfigVB()
        Return LeggiParametroCfgDoc(ConfigXmlFileVB, "DescrModPagRapido" & numPulsante, "")
    End Function

    Private Sub ScriviIDModPagRapido(ByVal numPulsante As Integer, ByVal intIDModPag As Integer)
        VerificaEsistenzaFileConfigVB()
        ' The ID is saved as text through CStr and parsed back by LeggiIDModPagRapido, so writing
        ' 5 stores "5" and reads back as 5.
        ScriviParametroCfgDoc(ConfigXmlFileVB, "IDModPagRapido" & numPulsante, CStr(intIDModPag))
    End Sub

    Private Sub ScriviDescrModPagRapido(ByVal numPulsante As Integer, ByVal strDescrizione As String)
        VerificaEsistenzaFileConfigVB()
        ScriviParametroCfgDoc(ConfigXmlFileVB, "DescrModPagRapido" & numPulsante, strDescrizione)
    End Sub

    ''' <summary>
    ''' Each group of four public wrappers fixes the button number and forwards to one private
    ''' helper, so callers use a separate method per button.
    ''' </summary>
    Function _MostraDescrTipoPag1() As String
        Return LeggiDescrModPagRapido(1)
    End Function
    Function _MostraDescrTipoPag2() As String
        Return LeggiDescrModPagRapido(2)
    End Function
    Function _MostraDescrTipoPag3() As String
        Return LeggiDescrModPagRapido(3)
    End Function
    Function _MostraDescrTipoPag4() As String
        Return LeggiDescrModPagRapido(4)
    End Function

    Function _MostraIDTipoPag1() As Integer
        Return LeggiIDModPagRapido(1)
    End Function
    Function _MostraIDTipoPag2() As Integer
        Return LeggiIDModPagRapido(2)
    End Function
    Function _MostraIDTipoPag3() As Integer
        Return LeggiIDModPagRapido(3)
    End Function
    Function _MostraIDTipoPag4() As Integer
        Return LeggiIDModPagRapido(4)
    End Function

    ''' <summary>
    ''' ID and description are written by separate calls, so updating one of them leaves the other
    ''' key of that button unchanged.
    ''' </summary>
    Sub _AggiornaIDModPag1(ByVal intIDModPag As Integer)
        ScriviIDModPagRapido(1, intIDModPag)
    End Sub
    Sub _AggiornaIDModPag2(ByVal intIDModPag As Integer)
        ScriviIDModPagRapido(2, intIDModPag)
    End Sub
    Sub _AggiornaIDModPag3(ByVal intIDModPag As Integer)
        ScriviIDModPagRapido(3, intIDModPag)
    End Sub
    Sub _AggiornaIDModPag4(ByVal intIDModPag As Integer)
        ScriviIDModPagRapido(4, intIDModPag)
    End Sub

    Sub _AggiornaDescr1(ByVal strDescrizione As String)
        ScriviDescrModPagRapido(1, strDescrizione)
    End Sub
    Sub _AggiornaDescr2(ByVal strDescrizione As String)
        ScriviDescrModPagRapido(2, strDescrizione)
    End Sub
    Sub _AggiornaDescr3(ByVal strDescrizione As String)
        ScriviDescrModPagRapido(3, strDescrizione)
    End Sub
    Sub _AggiornaDescr4(ByVal strDescrizione As String)
        ScriviDescrModPagRapido(4, strDescrizione)
    End Sub

End Module
