''' <summary>
''' Controllo delle date scritte dall'utente nelle caselle con maschera "  /  /" e nelle celle
''' delle griglie (date di scadenza e di produzione dei lotti).
''' </summary>
Module ver_InserimentoData

    ''' <summary>
    ''' True quando il valore è una data valida oppure è vuoto: Nothing, DBNull, testo bianco o la
    ''' sola maschera ("  /  /", "/  /"). I chiamanti trattano a parte la data mancante. False per
    ''' un testo che non è una data, es. "31/02/2024" o "3x/05/2024".
    ''' </summary>
    Public Function VerificaInserimentoData(ByVal valore As Object) As Boolean
        If valore Is Nothing OrElse IsDBNull(valore) Then Return True
        If TypeOf valore Is Date Then Return True

        Dim testo As String = Convert.ToString(valore)
        ' La sola maschera vuota, con spazi e barre, conta come data non inserita.
        If Trim(testo.Replace("/", "")).Length = 0 Then Return True

        Return IsDate(Trim(testo))
    End Function

End Module
