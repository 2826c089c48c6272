' Builds the XML tree of one electronic invoice in the FatturaPA layout for a stored document and
' returns it as an XDocument. The public entry point reads the document header, its most recent
' Fattura Elettronica row, the company and the customer. It then assembles the header, general
' data, lines, VAT summary and payments in the order the layout requires. Small shared helpers
' format amounts, cut text to field limits, add optional elements and map stored descriptions to
' layout codes through table lookups. The line builder inside the entry point fills a running line
' number and per-rate totals that the summary reads afterwards, so the summary can only be built
' once every line has been added.
Imports System.Globalization
Imports System.Xml.Linq

''' <summary>
''' Costruzione del file FatturaPA (tracciato 1.2, "FatturaElettronica") di un documento, dai dati
''' che il programma salva: testata TabDocumenti, righe TabDocumenti_Dettaglio, rate TabPagamenti,
''' dati della scheda Fattura Elettronica (TabElencoFatturePA, TabDocInclusiFatturePA,
''' TabAltriDatiLineeFattPA), cliente (ANAGRAFICA) e azienda cedente (AZIENDA).
''' </summary>
Partial Public Class GenFattSelezionate

    ''' <summary>
    ''' Namespace used only for the root element; every child below is created without a namespace,
    ''' so it serializes unqualified under the prefixed root.
    ''' </summary>
    Private Shared ReadOnly NsFattura As XNamespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"
    ''' <summary>
    ''' Numbers and dictionary keys are formatted with the invariant culture, so the decimal
    ''' separator is a point whatever the machine settings.
    ''' </summary>
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private Shared Function S(ByVal valore As Object) As String
        ' Trims the text SafeText returns; all row text used below comes through here, so
        ' comparisons such as = "SI" or = "IT" see trimmed values.
        Return Mod_SqlDataHelper.SafeText(valore).Trim
    End Function

    Private Shared Function D(ByVal valore As Object) As Decimal
        ' Numeric columns, ids included before their CInt conversion, are all read through this
        ' helper.
        Return Mod_SqlDataHelper.DbDecimal(valore)
    End Function

    ''' <summary>Primi n caratteri del testo (Nothing diventa "").</summary>
    Private Shared Function Taglia(ByVal testo As String, ByVal n As Integer) As String
        If testo Is Nothing Then Return ""
        ' Cuts to at most n characters without trimming; a 90-character name with n = 80 keeps the
        ' first 80, and a 50-character one comes back unchanged.
        Return If(testo.Length > n, testo.Substring(0, n), testo)
    End Function

    ''' <summary>Importo con due decimali e il punto, come vuole il tracciato.</summary>
    Private Shared Function Imp(ByVal valore As Decimal) As String
        ' Rounds half away from zero before formatting, so 2.345 becomes "2.35", -1.005 becomes
        ' "-1.01" and 7 becomes "7.00".
        Return Math.Round(valore, 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv)
    End Function

    ''' <summary>Prezzo o quantità: da 2 a 8 decimali.</summary>
    Private Shared Function Prz(ByVal valore As Decimal) As String
        ' Math.Round without a mode rounds half to even at the eighth decimal; the format always
        ' keeps two decimals and adds up to six more only when non-zero, so 1.5 gives "1.50" and
        ' 0.123456789 gives "0.12345679".
        Return Math.Round(valore, 8).ToString("0.00######", Inv)
    End Function

    ''' <summary>Aggiunge l'elemento solo se il valore non è vuoto, tagliato alla lunghezza massima.</summary>
    Private Shared Sub Opz(ByVal padre As XElement, ByVal nome As String, ByVal valore As String, Optional ByVal maxLen As Integer = 0)
        ' Blank or whitespace-only values add nothing, so optional elements never appear empty.
        If String.IsNullOrWhiteSpace(valore) Then Exit Sub
        Dim v As String = valore.Trim
        ' maxLen 0, the default, means no limit; the cut is applied after trimming.
        If maxLen > 0 AndAlso v.Length > maxLen Then v = v.Substring(0, maxLen)
        padre.Add(New XElement(nome, v))
    End Sub

    ''' <summary>Codice ISO dello stato da descrizione o codice; senza stato vale IT.</summary>
    Private Shared Function CodicePaese(ByVal strNazione As String) As String
        ' An empty country falls back to IT, as does a description the lookup table does not know.
        If Len2(strNazione) = 0 Then Return "IT"
        ' Any two-character value is taken as an ISO code already and only upper-cased, so " fr "
        ' gives "FR" without consulting the table.
        If strNazione.Trim.Length = 2 Then Return strNazione.Trim.ToUpper
        ' Longer values are matched by exact description in Tab_CodiciISOStati, with single quotes
        ' doubled inside the literal.
        Dim cod As String = cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE Descrizione = '" & Replace(strNazione.Trim, "'", "''") & "'")
        If Len2(cod) = 0 Then Return "IT"
        Return cod.Trim.ToUpper
    End Function

    ''' <summary>Progressivo d'invio in base 36 su cinque caratteri (es. 37 → 00011).</summary>
    Public Shared Function ProgressivoInvio(ByVal n As Integer) As String
        ' Each pass takes the lowest base-36 digit and prepends it, so digits end up most
        ' significant first; 1295 = 35·36 + 35 gives "ZZ", padded to "000ZZ".
        Const cifre As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim s As String = ""
        ' The Do ... Loop While body runs at least once, so 0 yields "00000" rather than an empty
        ' string.
        Do
            s = cifre(n Mod 36) & s
            n \= 36
        Loop While n > 0
        ' PadLeft only lengthens, so from 36^5 = 60466176 upward the result has six or more
        ' characters.
        Return s.PadLeft(5, "0"c)
    End Function

    ''' <summary>
    ''' Builds a Sede address block with placeholders for required fields: "." for a missing street
    ''' or town and "00000" for a missing CAP. strPaese must already be an ISO code, as CodicePaese
    ''' returns, because it is compared with "IT" and written as Nazione.
    ''' </summary>
    Private Shared Function Sede(ByVal nomeNodo As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strComune As String, ByVal strProvincia As String, ByVal strPaese As String) As XElement
        Dim sedeEl As New XElement(nomeNodo)
        sedeEl.Add(New XElement("Indirizzo", If(Len2(strIndirizzo) = 0, ".", Taglia(strIndirizzo.Trim, 60))))
        If strPaese = "IT" Then
            ' Italian CAPs are cut to five characters and left-padded with zeros, so "123" becomes
            ' "00123"; foreign addresses always get "00000".
            sedeEl.Add(New XElement("CAP", If(Len2(strCap) = 0, "00000", Taglia(strCap.Trim, 5).PadLeft(5, "0"c))))
        Else
            sedeEl.Add(New XElement("CAP", "00000"))
        End If
        sedeEl.Add(New XElement("Comune", If(Len2(strComune) = 0, ".", Taglia(strComune.Trim, 60))))
        ' Provincia is written only for Italy and only when Len2 of the value is 2, upper-cased;
        ' otherwise the element is left out.
        If strPaese = "IT" AndAlso Len2(strProvincia) = 2 Then sedeEl.Add(New XElement("Provincia", strProvincia.Trim.ToUpper))
        sedeEl.Add(New XElement("Nazione", strPaese))
        Return sedeEl
    End Function

    ''' <summary>Codice MP della modalità di pagamento, dalla descrizione di TabCodificaFattPA.</summary>
    Private Shared Function CodiceModalitaPagamento(ByVal strTipoPagamento As String, ByVal intIDModPagamento As Integer) As String
        Dim tipo As String = strTipoPagamento
        ' The rate's own text is preferred; only when it is empty and an id is set is
        ' TipoPagamento read from TabModalitaPagamento.
        If Len2(tipo) = 0 AndAlso intIDModPagamento <> 0 Then
            tipo = cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = '" & intIDModPagamento & "'")
        End If
        ' With nothing to go on the method returns MP05, as it also does below for a description
        ' the table does not know.
        If Len2(tipo) = 0 Then Return "MP05"
        tipo = tipo.Trim
        ' Text that already starts with a code, such as "mp08 bonifico", is cut to its first four
        ' characters and upper-cased to "MP08" with no table lookup.
        If tipo.Length >= 4 AndAlso tipo.StartsWith("MP", StringComparison.OrdinalIgnoreCase) AndAlso IsNumeric(tipo.Substring(2, 2)) Then Return tipo.Substring(0, 4).ToUpper
        ' Otherwise the description is matched exactly against the MP entries of
        ' TabCodificaFattPA, and the stored code is returned.
        Dim cod As String = cl.sqlScalar_str("SELECT Codifica FROM TabCodificaFattPA WHERE TipoCodifica = 'MP' AND Descrizione = '" & Replace(tipo, "'", "''") & "'")
        If Len2(cod) = 0 Then Return "MP05"
        Return cod.Trim
    End Function

    ''' <summary>Natura IVA di un codice a aliquota zero; "Non Associato" o vuoto valgono N2.2.</summary>
    Private Shared Function NaturaIva(ByVal intIDCodiceIva As Integer) As String
        ' Reads the Natura stored for the VAT code; the line builder calls this only for lines
        ' whose rate is zero.
        Dim n As String = cl.sqlScalar_str("SELECT Natura FROM TabellaCodiciIva WHERE IDCodiceIva = '" & intIDCodiceIva & "'")
        ' Any value not starting with N, or containing a space as "Non Associato" does, is
        ' replaced by N2.2, so a zero-rate line always carries some Natura.
        If Len2(n) = 0 OrElse Not n.Trim.StartsWith("N") OrElse n.Trim.Contains(" ") Then Return "N2.2"
        Return n.Trim
    End Function

    ''' <summary>
    ''' Restituisce l'XML della fattura elettronica del documento. strProgressivo è il progressivo
    ''' d'invio già assegnato; strIdPaese/strIdCodice ricevono l'identificativo del cedente, che dà
    ''' il nome al file.
    ''' </summary>
    Public Shared Function CreaXMLFatturaPA(ByVal intIDDoc As Integer, ByVal strProgressivo As String, ByRef strIdPaese As String, ByRef strIdCodice As String) As XDocument
        ' Header and company rows are read with Rows(0) directly, so the document id and
        ' intIDAziendaCorrente must each match an existing row; the Fattura Elettronica data and
        ' the customer are optional.
        Dim testata As DataRow = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'", "TabDocumenti").Tables(0).Rows(0)
        ' Sorting by ID descending makes pa the most recently inserted row for the document, or
        ' Nothing when there is none.
        Dim dsPA As DataSet = cl._DataSet("SELECT * FROM TabElencoFatturePA WHERE IDDocumento = '" & intIDDoc & "' ORDER BY ID DESC", "TabElencoFatturePA")
        Dim pa As DataRow = If(dsPA.Tables(0).Rows.Count > 0, dsPA.Tables(0).Rows(0), Nothing)
        Dim azienda As DataRow = cl._DataSet("SELECT * FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'", "AZIENDA").Tables(0).Rows(0)
        Dim intIDCliente As Integer = CInt(D(testata("IDAnagrafica")))
        Dim dsCliente As DataSet = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'", "ANAGRAFICA")
        Dim cliente As DataRow = If(dsCliente.Tables(0).Rows.Count > 0, dsCliente.Tables(0).Rows(0), Nothing)
        Dim intTipoDoc As Integer = CInt(D(testata("TipoDocumento")))
        ' paCol returns "" when there is no row or no such column, so each default below is
        ' triggered by an empty result.
        Dim paCol = Function(col As String) As String
                        If pa Is Nothing OrElse Not pa.Table.Columns.Contains(col) Then Return ""
                        Return S(pa(col))
                    End Function

        ' FPR12 is the default format; it may still become FPA12 once the recipient code is known.
        Dim strFormato As String = If(Len2(paCol("FormatoTrasmissione")) = 0, "FPR12", paCol("FormatoTrasmissione"))

        '----- Cedente / prestatore
        strIdPaese = CodicePaese(S(azienda("Nazione")))
        strIdCodice = S(azienda("PartitaIVA"))
        ' The country prefix is dropped from the VAT number, so "IT01234567890" with IdPaese IT
        ' gives "01234567890"; both values reach the caller through ByRef as well as the XML.
        If strIdCodice.StartsWith(strIdPaese, StringComparison.OrdinalIgnoreCase) Then strIdCodice = strIdCodice.Substring(2)
        Dim strIdTrasmittente As String = Mod_CreaFileConfig._VisStatoCampoTesto("IdTrasmittenteFattPA", "")
        ' The transmitter id comes from the IdTrasmittenteFattPA setting, then from the company's
        ' codice fiscale, then from the VAT number; its IdPaese is always written as IT.
        If Len2(strIdTrasmittente) = 0 Then strIdTrasmittente = If(Len2(S(azienda("CodiceFiscale"))) <> 0, S(azienda("CodiceFiscale")), strIdCodice)

        '----- Cessionario / committente
        Dim strNazioneCl As String = S(testata("Nazione"))
        ' The country on the document wins; the customer record is only a fallback.
        If Len2(strNazioneCl) = 0 AndAlso cliente IsNot Nothing Then strNazioneCl = S(cliente("Nazione"))
        Dim strPaeseCl As String = CodicePaese(strNazioneCl)
        Dim strCodDest As String = If(cliente Is Nothing, "", S(cliente("CodUfficioPA")))
        ' Without a recipient code, Italian customers get "0000000" and foreign ones "XXXXXXX".
        If Len2(strCodDest) = 0 Then strCodDest = If(strPaeseCl = "IT", "0000000", "XXXXXXX")
        ' Only a six-character code switches FPR12 to FPA12, six characters being the length of
        ' public-administration office codes in the FatturaPA standard; the final format is also
        ' written as the root's versione attribute.
        If strFormato = "FPR12" AndAlso strCodDest.Length = 6 Then strFormato = "FPA12"

        Dim trasm As New XElement("DatiTrasmissione",
            New XElement("IdTrasmittente", New XElement("IdPaese", "IT"), New XElement("IdCodice", strIdTrasmittente.ToUpper)),
            New XElement("ProgressivoInvio", strProgressivo),
            New XElement("FormatoTrasmissione", strFormato),
            New XElement("CodiceDestinatario", strCodDest.ToUpper))
        ' A PEC address is added only with the generic "0000000" code and an existing customer
        ' record, cut to 256 characters.
        If strCodDest = "0000000" AndAlso cliente IsNot Nothing Then Opz(trasm, "PECDestinatario", S(cliente("PEC")), 256)

        Dim anagrCed As New XElement("DatiAnagrafici",
            New XElement("IdFiscaleIVA", New XElement("IdPaese", strIdPaese), New XElement("IdCodice", strIdCodice)))
        Opz(anagrCed, "CodiceFiscale", S(azienda("CodiceFiscale")))
        anagrCed.Add(New XElement("Anagrafica", New XElement("Denominazione", Taglia(S(azienda("Denominazione")), 80))))
        ' RegimeFiscale defaults to RF01 when the company has none, and is otherwise cut to four
        ' characters.
        anagrCed.Add(New XElement("RegimeFiscale", If(Len2(S(azienda("CodRegimeFiscale"))) = 0, "RF01", Taglia(S(azienda("CodRegimeFiscale")), 4))))
        Dim cedente As New XElement("CedentePrestatore", anagrCed)
        ' The SO address columns are used when their street is filled, otherwise the plain address
        ' columns; both use the company's country code.
        If Len2(S(azienda("IndirizzoSO"))) <> 0 Then
            cedente.Add(Sede("Sede", S(azienda("IndirizzoSO")), S(azienda("CapSO")), S(azienda("CittàSO")), S(azienda("ProvinciaSO")), strIdPaese))
        Else
            cedente.Add(Sede("Sede", S(azienda("Indirizzo")), S(azienda("Cap")), S(azienda("Città")), S(azienda("Provincia")), strIdPaese))
        End If
        ' IscrizioneREA is written only when both the office province and the number are present.
        If Len2(S(azienda("ProvUfficioREA"))) <> 0 AndAlso Len2(S(azienda("NumCCIAA"))) <> 0 Then
            Dim rea As New XElement("IscrizioneREA", New XElement("Ufficio", Taglia(S(azienda("ProvUfficioREA")), 2).ToUpper), New XElement("NumeroREA", Taglia(S(azienda("NumCCIAA")), 20)))
            Dim capitale As Decimal
            ' CapitaleSociale is parsed from text with the current culture; text that does not
            ' parse, or a zero or negative value, leaves the element out.
            If Decimal.TryParse(S(azienda("CapitaleSociale")), capitale) AndAlso capitale > 0 Then rea.Add(New XElement("CapitaleSociale", Imp(capitale)))
            ' A null flag counts as False, giving SM here and LN in the next element.
            rea.Add(New XElement("SocioUnico", If(CBool(If(azienda("SocioUnico") Is DBNull.Value, False, azienda("SocioUnico"))), "SU", "SM")))
            rea.Add(New XElement("StatoLiquidazione", If(CBool(If(azienda("InLiquidazione") Is DBNull.Value, False, azienda("InLiquidazione"))), "LS", "LN")))
            cedente.Add(rea)
        End If

        Dim strPivaCl As String = S(testata("Piva"))
        Dim strCFCl As String = S(testata("CodiceFiscale"))
        ' Values on the document win; the customer record fills only what the document left empty.
        If cliente IsNot Nothing Then
            If Len2(strPivaCl) = 0 Then strPivaCl = S(cliente("Piva"))
            If Len2(strCFCl) = 0 Then strCFCl = S(cliente("CodiceFiscale"))
        End If
        ' A leading country code is dropped only when the first two characters are not digits and
        ' more follows, so "DE123456789" for DE becomes "123456789".
        If strPivaCl.StartsWith(strPaeseCl, StringComparison.OrdinalIgnoreCase) AndAlso strPivaCl.Length > 2 AndAlso Not IsNumeric(strPivaCl.Substring(0, 2)) Then strPivaCl = strPivaCl.Substring(2)
        Dim anagrCl As New XElement("DatiAnagrafici")
        ' IdFiscaleIVA is written for any customer with a VAT number and for every foreign
        ' customer; a foreign one without a number gets "99999999999".
        If Len2(strPivaCl) <> 0 OrElse strPaeseCl <> "IT" Then
            anagrCl.Add(New XElement("IdFiscaleIVA", New XElement("IdPaese", strPaeseCl), New XElement("IdCodice", If(Len2(strPivaCl) = 0, "99999999999", strPivaCl))))
        End If
        ' CodiceFiscale is sent only for Italian customers, upper-cased and cut to 16 characters.
        If strPaeseCl = "IT" Then Opz(anagrCl, "CodiceFiscale", strCFCl.ToUpper, 16)
        Dim strRagSoc As String = S(testata("RagSociale_Nominativo"))
        ' A customer record with no company name but both surname and first name is sent as a
        ' person; every other case uses the name stored on the document as Denominazione.
        If cliente IsNot Nothing AndAlso Len2(S(cliente("RagSociale"))) = 0 AndAlso Len2(S(cliente("Cognome"))) <> 0 AndAlso Len2(S(cliente("Nome"))) <> 0 Then
            anagrCl.Add(New XElement("Anagrafica", New XElement("Nome", Taglia(S(cliente("Nome")), 60)), New XElement("Cognome", Taglia(S(cliente("Cognome")), 60))))
        Else
            anagrCl.Add(New XElement("Anagrafica", New XElement("Denominazione", Taglia(strRagSoc, 80))))
        End If
        ' The customer's address is taken from the document, not from the customer record.
        Dim cessionario As New XElement("CessionarioCommittente", anagrCl,
            Sede("Sede", S(testata("Indirizzo")), S(testata("Cap")), S(testata("Città")), S(testata("Provincia")), strPaeseCl))

        Dim header As New XElement("FatturaElettronicaHeader", trasm, cedente, cessionario)

        '----- Dati generali del documento
        Dim strTipoDocPA As String = paCol("CodTipoDocumento")
        ' Without an explicit type from the scheda, TipoDocumento 12 maps to TD04, CodDocumento
        ' FNDA to TD05 and everything else to TD01.
        If Len2(strTipoDocPA) = 0 Then
            If intTipoDoc = 12 Then
                strTipoDocPA = "TD04"
            ElseIf S(testata("CodDocumento")) = "FNDA" Then
                strTipoDocPA = "TD05"
            Else
                strTipoDocPA = "TD01"
            End If
        End If
        ' CDate needs DataDocumento to hold a date.
        Dim dataDocumento As Date = CDate(testata("DataDocumento"))
        ' Divisa defaults to EUR; Numero is the stored numbering cut to 20 characters.
        Dim generaliDoc As New XElement("DatiGeneraliDocumento",
            New XElement("TipoDocumento", strTipoDocPA),
            New XElement("Divisa", If(Len2(paCol("CodiceValuta")) = 0, "EUR", paCol("CodiceValuta"))),
            New XElement("Data", dataDocumento.ToString("yyyy-MM-dd")),
            New XElement("Numero", Taglia(S(testata("Numerazione")), 20)))
        Dim decRitenuta As Decimal = D(testata("RitAcconto"))
        ' DatiRitenuta is written only for a non-zero withholding, with RT01 and causale A as
        ' defaults; decRitenuta is read again by the line builder.
        If decRitenuta <> 0 Then
            generaliDoc.Add(New XElement("DatiRitenuta",
                New XElement("TipoRitenuta", If(Len2(paCol("TipoRitenuta")) = 0, "RT01", paCol("TipoRitenuta"))),
                New XElement("ImportoRitenuta", Imp(decRitenuta)),
                New XElement("AliquotaRitenuta", Imp(D(testata("percRitAcconto")))),
                New XElement("CausalePagamento", If(Len2(paCol("CausalePagamRitenuta")) = 0, "A", paCol("CausalePagamRitenuta")))))
        End If
        ' The stamp block needs exactly "SI"; since paCol returns "" without a row, pa is never
        ' Nothing when pa("ImportoBollo") is read.
        If paCol("BolloVirtuale") = "SI" Then
            generaliDoc.Add(New XElement("DatiBollo", New XElement("BolloVirtuale", "SI"), New XElement("ImportoBollo", Imp(D(pa("ImportoBollo"))))))
        End If
        ' The total is taken as stored in TotaleIvato, not recomputed from the lines below.
        generaliDoc.Add(New XElement("ImportoTotaleDocumento", Imp(D(testata("TotaleIvato")))))
        Dim strCausale As String = paCol("CausaleFatturaPA")
        ' Long causale text is split into consecutive elements of at most 200 characters; Mid is
        ' 1-based, so position 201 starts the next chunk, and 450 characters give 200, 200 and 50.
        Do While Len2(strCausale) <> 0
            Dim parte As String = Taglia(strCausale, 200)
            generaliDoc.Add(New XElement("Causale", parte))
            strCausale = Mid(strCausale, 201)
        Loop
        Dim generali As New XElement("DatiGenerali", generaliDoc)

        ' Documenti di riferimento della scheda Fattura Elettronica, nell'ordine del tracciato.
        Dim dsRif As DataSet = cl._DataSet("SELECT * FROM TabDocInclusiFatturePA WHERE IDDocumento = '" & intIDDoc & "' ORDER BY ID", "TabDocInclusiFatturePA")
        ' The outer loop fixes the layout's element order, so all orders come before all contracts
        ' and so on, whatever the stored order; rows matching none of these names add nothing
        ' here.
        For Each nodo As String In {"Ordine di acquisto|DatiOrdineAcquisto", "Contratto|DatiContratto", "Convenzione|DatiConvenzione", "Ricezione|DatiRicezione", "Fattura collegata|DatiFattureCollegate"}
            Dim parti() As String = nodo.Split("|"c)
            For Each r As DataRow In dsRif.Tables(0).Rows
                If Not S(r("DescrizioneDoc")).Equals(parti(0), StringComparison.OrdinalIgnoreCase) Then Continue For
                ' A missing document number is written as "." because IdDocumento is required.
                Dim el As New XElement(parti(1), New XElement("IdDocumento", Taglia(If(Len2(S(r("NumDoc"))) = 0, ".", S(r("NumDoc"))), 20)))
                If r("DataDoc") IsNot DBNull.Value Then el.Add(New XElement("Data", CDate(r("DataDoc")).ToString("yyyy-MM-dd")))
                Opz(el, "NumItem", S(r("NumItem")), 20)
                Opz(el, "CodiceCommessaConvenzione", S(r("CodCommessa")), 100)
                Opz(el, "CodiceCUP", S(r("CodiceCup")), 15)
                Opz(el, "CodiceCIG", S(r("CodiceCIG")), 15)
                generali.Add(el)
            Next
        Next
        ' Transport documents follow the other references and are written only when they have a
        ' date; their number gets no placeholder.
        For Each r As DataRow In dsRif.Tables(0).Rows
            If S(r("DescrizioneDoc")).Equals("Doc. di trasporto", StringComparison.OrdinalIgnoreCase) AndAlso r("DataDoc") IsNot DBNull.Value Then
                generali.Add(New XElement("DatiDDT", New XElement("NumeroDDT", Taglia(S(r("NumDoc")), 20)), New XElement("DataDDT", CDate(r("DataDoc")).ToString("yyyy-MM-dd"))))
            End If
        Next

        '----- Righe
        Dim beni As New XElement("DatiBeniServizi")
        ' Taxable totals keyed by rate and Natura, filled by each aggiungiLinea call and read by
        ' the summary loop.
        Dim riepilogo As New Dictionary(Of String, Decimal())
        Dim dsRighe As DataSet = cl._DataSet("SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' ORDER BY nPos, IDRiga", "TabDocumenti_Dettaglio")
        ' Extra per-line data is loaded once and scanned by NRiga for every line.
        Dim dsAltri As DataSet = cl._DataSet("SELECT * FROM TabAltriDatiLineeFattPA WHERE IDDocumento = '" & intIDDoc & "' ORDER BY ID", "TabAltriDatiLineeFattPA")
        Dim numLinea As Integer = 0
        ' Adds one DettaglioLinee element and adds its total to riepilogo; numLinea counts only
        ' emitted lines, so skipped rows leave no gaps in the numbering.
        Dim aggiungiLinea = Sub(strCodArt As String, idRiga As Integer, strDescr As String, qta As Decimal, strUM As String, sconti As Decimal(), prezzo As Decimal,
                                 totale As Decimal, aliquota As Decimal, idCodIva As Integer, bitRitenuta As Boolean)
                                numLinea += 1
                                Dim linea As New XElement("DettaglioLinee", New XElement("NumeroLinea", numLinea))
                                ' The article's own code goes first, with CodiceTipo INTERNO,
                                ' ahead of any extra codes from the per-line table.
                                If Len2(strCodArt) <> 0 Then linea.Add(New XElement("CodiceArticolo", New XElement("CodiceTipo", "INTERNO"), New XElement("CodiceValore", Taglia(strCodArt, 35))))
                                For Each a As DataRow In dsAltri.Tables(0).Rows
                                    ' Extra rows belong to a line when NRiga equals its IDRiga;
                                    ' the spese line passes 0, so it picks up rows whose NRiga is
                                    ' 0.
                                    If CInt(D(a("NRiga"))) = idRiga AndAlso S(a("TipoDettaglio")) = "<CodiceArticolo>" Then
                                        linea.Add(New XElement("CodiceArticolo", New XElement("CodiceTipo", Taglia(S(a("CodiceTipo")), 35)), New XElement("CodiceValore", Taglia(S(a("CodiceValore")), 35))))
                                    End If
                                Next
                                linea.Add(New XElement("Descrizione", Taglia(If(Len2(strDescr) = 0, ".", strDescr), 1000)))
                                ' A zero quantity omits Quantita, as for the spese line;
                                ' PrezzoUnitario is always written.
                                If qta <> 0 Then linea.Add(New XElement("Quantita", Prz(qta)))
                                Opz(linea, "UnitaMisura", strUM, 10)
                                linea.Add(New XElement("PrezzoUnitario", Prz(prezzo)))
                                For Each sc As Decimal In sconti
                                    ' Positive discounts become SC and negative ones MG with the
                                    ' absolute value, so -5 gives MG 5.00; zero values add
                                    ' nothing.
                                    If sc <> 0 Then linea.Add(New XElement("ScontoMaggiorazione", New XElement("Tipo", If(sc > 0, "SC", "MG")), New XElement("Percentuale", Imp(Math.Abs(sc)))))
                                Next
                                linea.Add(New XElement("PrezzoTotale", Prz(totale)))
                                linea.Add(New XElement("AliquotaIVA", Imp(aliquota)))
                                ' Ritenuta SI needs both the line flag and a withholding on the
                                ' document.
                                If bitRitenuta AndAlso decRitenuta <> 0 Then linea.Add(New XElement("Ritenuta", "SI"))
                                ' Natura is looked up only for zero-rate lines; for other rates
                                ' the empty string makes Opz skip it and leaves it out of the
                                ' summary key.
                                Dim natura As String = If(aliquota = 0, NaturaIva(idCodIva), "")
                                Opz(linea, "Natura", natura)
                                For Each a As DataRow In dsAltri.Tables(0).Rows
                                    If CInt(D(a("NRiga"))) = idRiga AndAlso S(a("TipoDettaglio")) = "<AltriDatiGestionali>" Then
                                        Dim adg As New XElement("AltriDatiGestionali", New XElement("TipoDato", Taglia(If(Len2(S(a("TipoDato"))) = 0, ".", S(a("TipoDato"))), 10)))
                                        Opz(adg, "RiferimentoTesto", S(a("RiferimentoTesto")), 60)
                                        If a("RiferimentoNumero") IsNot DBNull.Value Then adg.Add(New XElement("RiferimentoNumero", Prz(D(a("RiferimentoNumero")))))
                                        If a("RiferimentoData") IsNot DBNull.Value Then adg.Add(New XElement("RiferimentoData", CDate(a("RiferimentoData")).ToString("yyyy-MM-dd")))
                                        linea.Add(adg)
                                    End If
                                Next
                                beni.Add(linea)
                                ' The key joins the invariant rate text and Natura, so a rate
                                ' stored as 22 gives "22|" and a zero rate with N2.2 gives
                                ' "0|N2.2".
                                Dim chiave As String = aliquota.ToString(Inv) & "|" & natura
                                If Not riepilogo.ContainsKey(chiave) Then riepilogo(chiave) = {0D}
                                ' Unrounded line totals are summed here and rounded only once per
                                ' key in the summary.
                                riepilogo(chiave)(0) += totale
                            End Sub
        For Each r As DataRow In dsRighe.Tables(0).Rows
            Dim totale As Decimal = D(r("TotaleImponibile"))
            Dim prezzo As Decimal = D(r("PrezzoUnitario"))
            ' Heading lines of included documents carry only text and no amount.
            If CInt(D(r("IDTipologiaArticolo"))) = 99 AndAlso totale = 0 AndAlso prezzo = 0 Then Continue For
            ' The three discount columns travel as one array so the builder can skip zeros; a null
            ' CalcRitAcconto counts as not subject to withholding.
            aggiungiLinea(S(r("CodiceArticolo")), CInt(D(r("IDRiga"))), S(r("Descrizione")), D(r("Quantità")), S(r("UnitàMisura")),
                          {D(r("Sconto1")), D(r("Sconto2")), D(r("Sconto3"))}, prezzo, totale, D(r("AliquotaIVA")), CInt(D(r("IDCodiceIva"))),
                          r("CalcRitAcconto") IsNot DBNull.Value AndAlso CBool(r("CalcRitAcconto")))
        Next
        ' Spesa aggiuntiva della testata come ultima riga.
        If D(testata("PrezzoSpesa")) <> 0 Then
            Dim aliqSpesa As Decimal = D(testata("AliqIVASpesa"))
            ' The spese line takes the lowest IDCodiceIva with the same rate, which matters only
            ' for finding a Natura when that rate is zero.
            Dim idIvaSpesa As Integer = cl._sqlScalar_int("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE AliquotaIva = " & aliqSpesa.ToString(Inv), Nothing)
            ' Quantity 0 and an empty discount array leave those elements out; the price doubles
            ' as line total, and the description defaults to "Spese".
            aggiungiLinea("", 0, If(Len2(S(testata("DescrizioneSpesa"))) = 0, "Spese", S(testata("DescrizioneSpesa"))), 0, "", {}, D(testata("PrezzoSpesa")), D(testata("PrezzoSpesa")), aliqSpesa, idIvaSpesa, False)
        End If

        Dim strEsig As String = paCol("EsigibilitàIVA")
        ' Text containing "(D)" gives D, scissione or split in any case gives S, and anything
        ' else, empty included, gives I; the "(D)" test is case-sensitive.
        Dim esigibilita As String = If(strEsig.Contains("(D)"), "D", If(strEsig.IndexOf("scissione", StringComparison.OrdinalIgnoreCase) >= 0 OrElse strEsig.IndexOf("split", StringComparison.OrdinalIgnoreCase) >= 0, "S", "I"))
        For Each kv In riepilogo
            Dim parti() As String = kv.Key.Split("|"c)
            ' The rate is parsed back with the same invariant culture it was written with in the
            ' key.
            Dim aliquota As Decimal = Decimal.Parse(parti(0), Inv)
            Dim imponibile As Decimal = Math.Round(kv.Value(0), 2, MidpointRounding.AwayFromZero)
            Dim rie As New XElement("DatiRiepilogo", New XElement("AliquotaIVA", Imp(aliquota)))
            Opz(rie, "Natura", parti(1))
            rie.Add(New XElement("ImponibileImporto", Imp(imponibile)))
            ' Tax is computed on the already rounded taxable amount and rounded again by Imp, so
            ' 10.05 at 22 gives 2.211, written as 2.21.
            rie.Add(New XElement("Imposta", Imp(imponibile * aliquota / 100)))
            ' EsigibilitaIVA goes only on taxed rates; zero rates instead get the description of
            ' their Natura from TabCodificaFattPA, cut to 100 characters.
            If aliquota <> 0 Then
                rie.Add(New XElement("EsigibilitaIVA", esigibilita))
            Else
                Opz(rie, "RiferimentoNormativo", cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE TipoCodifica = 'N' AND Codifica = '" & parti(1) & "'"), 100)
            End If
            beni.Add(rie)
        Next

        ' Body children follow layout order: general data, lines and summary, and then payments
        ' when there are any.
        Dim body As New XElement("FatturaElettronicaBody", generali, beni)

        '----- Pagamenti
        Dim dsPag As DataSet = cl._DataSet("SELECT * FROM TabPagamenti WHERE IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDoc & "' ORDER BY DataScadenzaRata", "TabPagamenti")
        If dsPag.Tables(0).Rows.Count > 0 Then
            Dim strCond As String = paCol("CondizioniPagamento")
            ' A TP01, TP02 or TP03 from the scheda is kept; anything else becomes TP01 for several
            ' rates and TP02 for a single one.
            If strCond <> "TP01" AndAlso strCond <> "TP02" AndAlso strCond <> "TP03" Then strCond = If(dsPag.Tables(0).Rows.Count > 1, "TP01", "TP02")
            Dim pag As New XElement("DatiPagamento", New XElement("CondizioniPagamento", strCond))
            For Each r As DataRow In dsPag.Tables(0).Rows
                Dim det As New XElement("DettaglioPagamento",
                    New XElement("ModalitaPagamento", CodiceModalitaPagamento(S(r("TipoPagamento")), CInt(D(r("IDModPagamento"))))))
                If r("DataScadenzaRata") IsNot DBNull.Value Then det.Add(New XElement("DataScadenzaPagamento", CDate(r("DataScadenzaRata")).ToString("yyyy-MM-dd")))
                det.Add(New XElement("ImportoPagamento", Imp(D(r("ImportoRata")))))
                ' Bank name and IBAN are added only when a company bank is set; spaces are removed
                ' from the IBAN before it is cut to 34 characters.
                If CInt(D(r("IDBancaAzienda"))) <> 0 Then
                    Opz(det, "IstitutoFinanziario", cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & CInt(D(r("IDBancaAzienda"))) & "'"), 80)
                    Opz(det, "IBAN", Replace(cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & CInt(D(r("IDBancaAzienda"))) & "'"), " ", ""), 34)
                End If
                pag.Add(det)
            Next
            body.Add(pag)
        End If

        ' The root carries the p prefix declaration and versione equal to the final format, FPR12
        ' or FPA12.
        Dim radice As New XElement(NsFattura + "FatturaElettronica",
            New XAttribute(XNamespace.Xmlns + "p", NsFattura.NamespaceName),
            New XAttribute("versione", strFormato),
            header, body)
        Return New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), radice)
    End Function

End Class
