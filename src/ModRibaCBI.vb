Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' Creditore del flusso Ri.Ba.: l'azienda con la banca assuntrice (ABI, CAB, conto) e il codice
''' SIA che la banca le ha assegnato.
''' </summary>
Public Class RibaCreditore
    Public RagioneSociale As String
    Public Indirizzo As String
    Public Cap As String
    Public Citta As String
    Public Provincia As String
    Public CodiceFiscalePIVA As String
    Public ABI As String
    Public CAB As String
    Public Conto As String
    Public CodiceSIA As String
End Class

''' <summary>Una ricevuta bancaria: la rata da incassare e i dati del debitore e della sua banca.</summary>
Public Class RibaDisposizione
    Public Scadenza As Date
    Public Importo As Decimal
    Public Debitore As String
    Public CodiceFiscaleDebitore As String
    Public Indirizzo As String
    Public Cap As String
    Public Citta As String
    Public Provincia As String
    Public ABI As String
    Public CAB As String
    Public BancaDomiciliataria As String
    Public RiferimentoDebito As String
    Public CodiceCliente As String
End Class

''' <summary>
''' Flusso Ri.Ba. nel formato CBI a record fissi di 120 caratteri: testa IB, per ogni ricevuta i
''' record 14 (scadenza, importo, banche), 20 (creditore), 30 e 40 (debitore e banca
''' domiciliataria), 50 (riferimento al debito), 51 (numero ricevuta) e 70, coda EF con numero di
''' disposizioni, totale importi e numero di record. Importi in centesimi, date ggmmaa, testi in
''' maiuscolo senza accenti.
''' </summary>
Module ModRibaCBI

    Public Const LunghezzaRecordCBI As Integer = 120

    ''' <summary>
    ''' Righe del flusso per le ricevute indicate, nell'ordine dato. nomeSupporto identifica il
    ''' flusso presso la banca (20 caratteri, unico per creditore e data).
    ''' </summary>
    Public Function CreaFlussoRiba(ByVal creditore As RibaCreditore, ByVal disposizioni As IList(Of RibaDisposizione), ByVal dataCreazione As Date, ByVal nomeSupporto As String) As List(Of String)
        Dim righe As New List(Of String)
        Dim strData As String = DataCBI(dataCreazione)
        Dim sia As String = Alfa(creditore.CodiceSIA, 5)
        Dim abi As String = Numerico(creditore.ABI, 5)
        Dim supporto As String = Alfa(nomeSupporto, 20)
        ' un conto di sole cifre va completato con zeri a sinistra, uno alfanumerico con spazi
        Dim conto As String = Trim(If(creditore.Conto, ""))
        conto = If(conto.Length <> 0 AndAlso conto.All(Function(c) Char.IsDigit(c)), Numerico(conto, 12), Alfa(conto, 12))

        ' testa
        righe.Add(" IB" & sia & abi & strData & supporto & Space(6) & Space(59) & " " & "$" & Space(5) & Space(2) & "E" & Space(6))

        Dim totaleCentesimi As Long = 0
        Dim n As Integer = 0
        For Each d As RibaDisposizione In disposizioni
            n += 1
            Dim progr As String = n.ToString("D7")
            Dim centesimi As Long = CLng(Math.Round(d.Importo * 100D, 0, MidpointRounding.AwayFromZero))
            totaleCentesimi += centesimi

            righe.Add(" 14" & progr & Space(12) & DataCBI(d.Scadenza) & "30000" & centesimi.ToString("D13") & "-" &
                      abi & Numerico(creditore.CAB, 5) & conto &
                      Numerico(d.ABI, 5) & Numerico(d.CAB, 5) & Space(12) &
                      sia & "4" & Alfa(d.CodiceCliente, 16) & Space(6) & "E")
            righe.Add(" 20" & progr & Alfa(creditore.RagioneSociale, 24) & Alfa(creditore.Indirizzo, 24) &
                      Alfa(Unisci(creditore.Cap, creditore.Citta, creditore.Provincia), 24) & Alfa(creditore.CodiceFiscalePIVA, 24) & Space(14))
            righe.Add(" 30" & progr & Alfa(d.Debitore, 60) & Alfa(d.CodiceFiscaleDebitore, 16) & Space(34))
            righe.Add(" 40" & progr & Alfa(d.Indirizzo, 30) & Numerico(d.Cap, 5) & Alfa(Unisci(d.Citta, d.Provincia), 25) & Alfa(d.BancaDomiciliataria, 50))
            righe.Add(" 50" & progr & Alfa(d.RiferimentoDebito, 80) & Space(10) & Alfa(creditore.CodiceFiscalePIVA, 16) & Space(4))
            righe.Add(" 51" & progr & n.ToString("D10") & Alfa(creditore.RagioneSociale, 20) & Space(15) & Space(10) & Space(6) & Space(49))
            righe.Add(" 70" & progr & Space(110))
        Next

        ' coda: record totali = testa + 7 per ricevuta + coda
        righe.Add(" EF" & sia & abi & strData & supporto & Space(6) & n.ToString("D7") & totaleCentesimi.ToString("D15") & New String("0"c, 15) &
                  (righe.Count + 1).ToString("D7") & Space(24) & "E" & Space(6))
        Return righe
    End Function

    ''' <summary>Scrive il flusso: righe di 120 caratteri chiuse da CR LF, in ASCII.</summary>
    Public Sub ScriviFileRiba(ByVal strPercorso As String, ByVal righe As IEnumerable(Of String))
        Using w As New StreamWriter(strPercorso, False, Encoding.ASCII)
            w.NewLine = vbCrLf
            For Each r As String In righe
                w.WriteLine(r)
            Next
        End Using
    End Sub

    Private Function DataCBI(ByVal data As Date) As String
        Return data.ToString("ddMMyy", CultureInfo.InvariantCulture)
    End Function

    Private Function Unisci(ByVal ParamArray parti As String()) As String
        Return String.Join(" ", parti.Where(Function(p) Len2(p) <> 0).Select(Function(p) Trim(p)))
    End Function

    ''' <summary>
    ''' Testo per un campo alfanumerico: maiuscolo, senza accenti né caratteri fuori dall'ASCII
    ''' stampabile, tagliato o completato con spazi a destra fino a lunghezza.
    ''' </summary>
    Public Function Alfa(ByVal testo As String, ByVal lunghezza As Integer) As String
        Dim s As String = If(testo, "").Normalize(NormalizationForm.FormD)
        Dim sb As New StringBuilder
        For Each c As Char In s
            If CharUnicodeInfo.GetUnicodeCategory(c) = UnicodeCategory.NonSpacingMark Then Continue For
            sb.Append(If(c >= " "c AndAlso c <= "~"c, c, " "c))
        Next
        Dim r As String = sb.ToString().Trim().ToUpperInvariant()
        If r.Length > lunghezza Then Return r.Substring(0, lunghezza)
        Return r.PadRight(lunghezza)
    End Function

    ''' <summary>
    ''' Codice numerico (ABI, CAB, CAP, conto di sole cifre): solo le cifre, con zeri a sinistra
    ''' fino a lunghezza; spazi se non ci sono cifre.
    ''' </summary>
    Private Function Numerico(ByVal testo As String, ByVal lunghezza As Integer) As String
        Dim cifre As String = New String(If(testo, "").Where(Function(c) Char.IsDigit(c)).ToArray())
        If cifre.Length = 0 Then Return Space(lunghezza)
        If cifre.Length > lunghezza Then Return cifre.Substring(cifre.Length - lunghezza)
        Return cifre.PadLeft(lunghezza, "0"c)
    End Function

End Module
