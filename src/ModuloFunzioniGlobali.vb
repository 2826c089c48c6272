''' <summary>
''' Funzioni comuni chiamate senza qualificazione da finestre e moduli.
''' </summary>
Module ModuloFunzioniGlobali

    ''' <summary>
    ''' True quando la connessione a Internet è disponibile; è il controllo di
    ''' StatoConnessione.ConnessioneInternet.
    ''' </summary>
    Public Function ConnessioneInternet() As Boolean
        Return StatoConnessione.ConnessioneInternet()
    End Function

    ''' <summary>
    ''' Timeout in millisecondi delle richieste HTTP, come lo legge StatoConnessione._timeHttpValue.
    ''' </summary>
    Public Function _timeHttpValue() As Integer
        Return StatoConnessione._timeHttpValue()
    End Function

End Module
