Module Modulo_AggiornaListini
    ''' <summary>
    ''' For each of the price lists 1 to 10 of one article, recalculates Prezzo and PrezzoIvato from
    ''' that list's own settings in TabListiniPrezzi, but only where AggAutomDaPrzBase is set. The
    ''' net price is Sconto1 applied to (base plus markup plus ImportoFisso), and VAT is then added
    ''' at the rate of the row's IDCodiceIva. Example: base 100, markup 30, fixed 5, discount 10
    ''' gives 130 + 5 = 135, then 121.5; at 22% VAT that is 148.23.
    ''' </summary>
    Public Sub AggiornaListiniDaModificaPrzBase(ByVal intIDArticolo As Integer, ByVal przFornitore As Decimal)
        Dim intNumDecPrz As Integer = ModSQL_TabParametri.SQL_intNumDecPrz
        ' Lists are visited in ascending IDListino order. A list whose IDPrzBase points to a lower
        ' list therefore reads a base price already updated in this pass, while one pointing to a
        ' higher list reads its old price.
        Dim numListini As Integer = 10
        Dim d_prezzoBase As Decimal

        For a = 1 To numListini
            Dim Aggiornamento As Boolean = cl.sqlScalar_bit("SELECT AggAutomDaPrzBase FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo)
            Dim percRic As Decimal = cl._sqlScalar_dec("SELECT percRicarico FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo)
            ' A row with zero markup is left untouched even when its auto-update flag is set.
            If Aggiornamento = True And percRic <> 0 Then
                Dim ImportoFisso As Decimal = cl._sqlScalar_dec("SELECT ImportoFisso FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo)
                Dim intCodiceIva As Integer = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo, Nothing)
                Dim dsconto1 As Decimal = cl._sqlScalar_dec("SELECT Sconto1 FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo)
                Dim intIDListinoPrzBase As Integer = cl._sqlScalar_int("SELECT IDPrzBase FROM TabListiniPrezzi WHERE IDListino = " & a & " AND IDArticolo = " & intIDArticolo, Nothing)
                ' An IDPrzBase of zero means the base is the supplier price passed in by the
                ' caller.
                If intIDListinoPrzBase <> 0 Then
                    d_prezzoBase = cl._sqlScalar_dec("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = " & intIDListinoPrzBase & " AND IDArticolo = " & intIDArticolo)
                Else
                    d_prezzoBase = przFornitore
                End If
                ' The second and third discounts are passed as zero, so only Sconto1 affects list
                ' prices here.
                Dim nuovoPrezzo As Decimal = CalcoloPrzScontato(CalcolaPrezzoConRicarico(d_prezzoBase, percRic) + ImportoFisso, dsconto1, 0, 0)
                Dim Aliva As Decimal = cl._sqlScalar_dec("SELECT AliquotaIva FROM TabellaCodiciIva WHERE IDCodiceIva = " & intCodiceIva)
                ' VAT is applied to the unrounded net price, and both values are rounded only
                ' afterwards.
                Dim nuovoPrezzoIvato As Decimal = nuovoPrezzo + (nuovoPrezzo * Aliva) / 100

                ' With intNumDecPrz = 2 the pattern is "0.00", so 148.2312 is formatted as
                ' "148.23" and converted back to Decimal when assigned.
                Dim strFormatNumberPrz As String = "0." & New String("0"c, intNumDecPrz)
                nuovoPrezzo = Format(nuovoPrezzo, strFormatNumberPrz)
                nuovoPrezzoIvato = Format(nuovoPrezzoIvato, strFormatNumberPrz)

                ' Aggiornamento del prezzo nel database
                Dim sql = "
                    UPDATE TabListiniPrezzi
                    SET [Prezzo] = @Prezzo,
                        [PrezzoIvato] = @PrezzoIvato
                    WHERE IDListino = @IDListino AND IDArticolo = @IDArticolo"

                Dim parameters As New Dictionary(Of String, Object) From {
                    {"@Prezzo", nuovoPrezzo},
                    {"@PrezzoIvato", nuovoPrezzoIvato},
                    {"@IDListino", a},
                    {"@IDArticolo", intIDArticolo}
                }

                ' A failed update shows a message and the loop carries on with the next list.
                Try
                    cl._ExecuteNonQueryParam(sql, parameters, "")
                Catch ex As Exception
                    MessageBox.Show("Errore in: AggiornaListiniDaModificaPrzBase " & vbCrLf & ex.Message)
                End Try


            End If
        Next

    End Sub

    ''' <summary>
    ''' Computes the same formula as the method above, but sends it to SQL Server as an arithmetic
    ''' expression inside the UPDATE, with the VAT rate fetched by a subquery. It has no zero-markup
    ''' check and does no rounding.
    ''' </summary>
    Public Sub _AggiornaListiniDaModificaPrzBase(ByVal intIDArticolo As Integer, ByVal przFornitore As Decimal)
        Dim numListini As Integer = 10
        Dim percRic As Decimal
        Dim dsconto1 As Decimal
        Dim ImportoFisso As Decimal
        Dim intIDListinoPrzBase As Integer
        Dim d_prezzoBase As Decimal
        Dim intCodiceIva As Integer

        Dim strpercRic As String
        Dim strdsconto1 As String
        Dim strImportoFisso As String

        Dim strAliva As String
        Dim strprzBase As String
        Dim nuovoPrezzo As String
        Dim nuovoPrezzoIvato As String

        For a = 1 To numListini
            Dim blnAggiornaPrzListino As Boolean = cl.sqlScalar_bit("SELECT AggAutomDaPrzBase FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'")
            If blnAggiornaPrzListino = True Then
                percRic = cl._sqlScalar_dec("SELECT percRicarico FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'")
                ImportoFisso = cl._sqlScalar_dec("SELECT ImportoFisso FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'")
                intCodiceIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'", Nothing)
                dsconto1 = cl._sqlScalar_dec("SELECT Sconto1 FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'")
                intIDListinoPrzBase = cl._sqlScalar_int("SELECT IDPrzBase FROM TabListiniPrezzi WHERE IDListino = '" & a & "' AND IDArticolo ='" & intIDArticolo & "'", Nothing)
                ' Decimal values are turned into text and any comma is replaced by a dot, so that
                ' 12,5 under a comma-decimal culture becomes the SQL literal 12.5.
                strpercRic = Convert.ToString(percRic)
                strpercRic = strpercRic.Replace(",", ".")
                strdsconto1 = Convert.ToString(dsconto1)
                strdsconto1 = strdsconto1.Replace(",", ".")
                strImportoFisso = Convert.ToString(ImportoFisso)
                strImportoFisso = strImportoFisso.Replace(",", ".")
                If intIDListinoPrzBase <> 0 Then
                    d_prezzoBase = cl._sqlScalar_dec("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = '" & intIDListinoPrzBase & "' AND IDArticolo ='" & intIDArticolo & "'")
                Else
                    d_prezzoBase = przFornitore
                End If
                strprzBase = Convert.ToString(d_prezzoBase)
                strprzBase = strprzBase.Replace(",", ".")
                strAliva = "(SELECT AliquotaIva FROM TabellaCodiciIva WHERE IDCodiceIva = '" & intCodiceIva & "')"
                ' The expression is (base + base·markup/100 + fixed) minus that same quantity
                ' times Sconto1/100. This is the single-discount case of CalcoloPrzScontato
                ' written out twice.
                nuovoPrezzo = "((" & strprzBase & " + (" & strprzBase & " * " & strpercRic & ") / 100) + " & strImportoFisso & ") - ((((" & strprzBase & " + (" & strprzBase & " * " & strpercRic & ") / 100) + " & strImportoFisso & ") * " & strdsconto1 & ") / 100)"
                strAliva = strAliva.Replace(",", ".")
                ' The gross price embeds the whole net expression twice, plus the VAT subquery.
                nuovoPrezzoIvato = "((" & nuovoPrezzo & ") + (((" & nuovoPrezzo & ") * (" & strAliva & ")) / 100))"
                nuovoPrezzo = nuovoPrezzo.Replace(",", ".")
                nuovoPrezzoIvato = nuovoPrezzoIvato.Replace(",", ".")
                Dim sql As String = " UPDATE TabListiniPrezzi " _
               & " SET " _
                     & "[Prezzo] = " & nuovoPrezzo _
                     & ",[PrezzoIvato] = " & nuovoPrezzoIvato _
                & " WHERE IDListino = '" & a & "' AND IDArticolo = '" & intIDArticolo & "'"
                cl._sql_comando(sql)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds the WHERE clause for an article and list, and returns whatever
    ''' SQL_Prezzo_InListiniPrezzi yields for it.
    ''' </summary>
    Public Function RecuperaPrezzoBaseDaIndiceInTabella(ByVal intIDListino As Integer, ByVal intIDart As Integer) As Decimal
        RecuperaPrezzoBaseDaIndiceInTabella = ModSQL_TabListiniPrezzi.SQL_Prezzo_InListiniPrezzi("WHERE IDArticolo = '" & intIDart & "' AND IDListino = '" & intIDListino & "'")
    End Function

    ''' <summary>
    ''' Applies the markup, then adds the fixed amount, then applies three cascading discounts.
    ''' Example: 100 at 20% markup, no fixed amount, discounts 10 and 5 gives 120, then 108, then
    ''' 102.6. If an exception is thrown, the function exits and returns the Decimal default of 0.
    ''' </summary>
    Public Function CalcolaListinoPrezzi(ByVal przUnitario As Decimal, ByVal percRic As Decimal, ByVal sc1 As Decimal, ByVal sc2 As Decimal, ByVal sc3 As Decimal, ByVal valImportoFisso As Decimal) As Decimal
        Dim przScontato As Decimal = Nothing
        Try
            przScontato = CalcoloPrzScontato(CalcolaPrezzoConRicarico(przUnitario, percRic) + valImportoFisso, sc1, sc2, sc3)
        Catch ex As Exception
            Exit Function
        End Try

        CalcolaListinoPrezzi = przScontato
    End Function

    ''' <summary>
    ''' Each discount applies to the result of the previous one, so 10% and 10% on 100 give 90, then
    ''' 81, a total cut of 19% rather than 20%. A negative discount raises the price.
    ''' </summary>
    Public Function CalcoloPrzScontato(ByVal prz As Decimal, ByVal intSconto1 As Decimal, ByVal intSconto2 As Decimal, ByVal intSconto3 As Decimal) As Decimal
        Dim przdopoSc1 As Decimal
        Dim przdopoSc2 As Decimal
        Dim przdopoSc3 As Decimal

        przdopoSc1 = prz - ((prz * intSconto1) / 100)

        przdopoSc2 = przdopoSc1 - ((przdopoSc1 * intSconto2) / 100)

        przdopoSc3 = przdopoSc2 - ((przdopoSc2 * intSconto3) / 100)

        CalcoloPrzScontato = przdopoSc3

    End Function

    ''' <summary>
    ''' The markup is a percentage of the cost, so 80 with 25 gives 80 + 20 = 100.
    ''' </summary>
    Public Function CalcolaPrezzoConRicarico(ByVal prezzoForn As Decimal, ByVal percRic As Decimal) As Decimal

        CalcolaPrezzoConRicarico = prezzoForn + ((prezzoForn * percRic) / 100)
    End Function

    ''' <summary>
    ''' Inverse of CalcolaPrezzoConRicarico: list 100 and supplier 80 give 125 − 100 = 25. A zero
    ''' supplier price returns 0 instead of dividing.
    ''' </summary>
    Public Function CalcPercRicarico(ByVal przListino As Decimal, ByVal przForn As Decimal) As Decimal
        Dim _PercRicarico As Decimal = Nothing
        If przForn <> 0 Then
            _PercRicarico = ((przListino * 100) / przForn) - 100
        End If

        CalcPercRicarico = _PercRicarico
    End Function

    ''' <summary>
    ''' Returns the supplier price as a percentage of the list price, so list 100 and supplier 80
    ''' give 80. A zero list price returns 0.
    ''' </summary>
    Public Function CalcPercDiSconto(ByVal przListino As Decimal, ByVal przForn As Decimal) As Decimal
        Dim _PercSconto As Decimal = Nothing
        If przListino <> 0 Then
            _PercSconto = (przForn * 100) / przListino
        End If

        CalcPercDiSconto = _PercSconto
    End Function

    ''' <summary>
    ''' Truncates toward negative infinity at numDecimali places. For example, 2.579 with 2 becomes
    ''' 257.9, then 257, then 2.57, while −2.571 becomes −2.58.
    ''' </summary>
    Public Function ArrotondaPerDifettoDec(ByVal valore As Decimal, ByVal numDecimali As Integer) As Decimal
        Dim fattor As Decimal = 10 ^ numDecimali
        Return Math.Floor(valore * fattor) / fattor
    End Function

End Module
