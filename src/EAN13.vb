''' <summary>
''' EAN-13 barcodes: the check digit that completes the 12 digits of a code.
''' </summary>
Public Class EAN13

    ''' <summary>
    ''' Check digit of the given digits (12 for an EAN-13): going from the rightmost digit leftwards,
    ''' digits are weighted 3, 1, 3, 1...; the check digit brings the weighted sum up to the next
    ''' multiple of 10. For example "400638133393" gives 1.
    ''' </summary>
    Public Function ChecksumEAN13(ByVal codice As String) As Integer
        Dim somma As Integer = 0
        Dim peso As Integer = 3
        For i As Integer = codice.Length - 1 To 0 Step -1
            If codice(i) < "0"c OrElse codice(i) > "9"c Then
                Throw New ArgumentException("Il codice EAN13 deve contenere solo cifre: " & codice)
            End If
            somma += (AscW(codice(i)) - AscW("0"c)) * peso
            peso = 4 - peso
        Next
        Return (10 - somma Mod 10) Mod 10
    End Function

End Class
