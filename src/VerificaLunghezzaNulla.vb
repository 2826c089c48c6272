''' <summary>
''' Verifica di campi vuoti usata in tutto il programma.
''' </summary>
Module VerificaLunghezzaNulla

    ''' <summary>
    ''' Conta i caratteri diversi dallo spazio: " 12 " dà 2, "   ", "" e Nothing danno 0. Il
    ''' risultato si usa come test di campo vuoto (anche come Boolean: diverso da 0 = pieno).
    ''' </summary>
    Public Function Len2(ByVal str As String) As Long
        Dim conta As Long = 0
        If str Is Nothing Then Return 0
        For Each c As Char In str
            If c <> " "c Then conta += 1
        Next
        Return conta
    End Function

End Module
