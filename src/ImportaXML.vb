' Imports supplier e-invoices in FatturaPA XML, either plain or inside a signed .p7m envelope, and
' registers each invoice body as a document of type 3. btnScegliFile reads each chosen file with
' LeggiFile and fills dtFile with the supplier, number, date and total, or with a read error in
' Esito. btnImporta reads again every row whose Esito is still empty and passes each
' FatturaElettronicaBody, together with the root, to ImportaFattura. ImportaFattura finds or
' creates the supplier, skips duplicates, writes the header, then the lines, then the instalments,
' and the last two hang on the header ID it reads back. Figlio, Valore and Numero match nodes by
' local name, so namespace prefixes do not matter, and they turn missing nodes into Nothing, "" or
' 0.
Imports System.IO
Imports System.Text
Imports System.Xml.Linq

''' <summary>
''' Importa le fatture elettroniche ricevute dai fornitori (file FatturaPA .xml, o .p7m firmati)
''' come registrazioni di fattura fornitore (tipo 3) del programma: il fornitore è cercato per partita
''' IVA o codice fiscale e, se manca, aggiunto all'anagrafica; testata, righe e rate sono scritte
''' con SQL_RegistraNuovoDoc, SQl_InsertInTabRegFatturaPagamenti_Dettaglio e SQL_RegistraPagamenti
''' come fa Form_RegFatture. Il magazzino non si muove.
''' Una fattura già importata (stesso fornitore, numero e data) è saltata.
''' </summary>
Public Class ImportaXML

    ''' <summary>
    ''' Used for the duplicate check, for numbering, for writing the header and for reading back its
    ''' ID, so changing it moves all of these together.
    ''' </summary>
    Const intTipoDocImport As Integer = 3
    ''' <summary>
    ''' Created in Load, so both buttons depend on the form having loaded; a row counts as still to
    ''' import only while its Esito is empty.
    ''' </summary>
    Dim dtFile As DataTable

    Private Sub ImportaXML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblInfo.Text = "Scegliere i file delle fatture ricevute, poi Importa."
        ' Every column is a String, so the totals are shown exactly as written in the XML, not
        ' parsed.
        dtFile = New DataTable
        dtFile.Columns.Add("File", GetType(String))
        dtFile.Columns.Add("Fornitore", GetType(String))
        dtFile.Columns.Add("Numero", GetType(String))
        dtFile.Columns.Add("Data", GetType(String))
        dtFile.Columns.Add("Totale", GetType(String))
        dtFile.Columns.Add("Esito", GetType(String))
        dgElenco.DataSource = dtFile
    End Sub

    Private Sub btnScegliFile_Click(sender As Object, e As EventArgs) Handles btnScegliFile.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Fatture elettroniche (*.xml;*.p7m)|*.xml;*.p7m|Tutti i file (*.*)|*.*"
            dlg.Multiselect = True
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' A new selection replaces the whole list, including the results of any earlier
            ' import.
            dtFile.Rows.Clear()
            For Each f As String In dlg.FileNames
                ' Only the File column is filled here; Esito stays DBNull, whose ToString is "",
                ' unless the catch below writes an error.
                Dim r As DataRow = dtFile.Rows.Add(f)
                Try
                    Dim x As XDocument = LeggiFile(f)
                    ' A missing header does not throw: Figlio returns Nothing and Valore then
                    ' gives "", so the supplier column is simply left blank.
                    Dim ced As XElement = Figlio(x.Root, "FatturaElettronicaHeader", "CedentePrestatore")
                    r("Fornitore") = NomeSoggetto(Figlio(ced, "DatiAnagrafici", "Anagrafica"))
                    ' Only the first FatturaElettronicaBody is previewed, while the import handles
                    ' every body in the file.
                    Dim gen As XElement = Figlio(x.Root, "FatturaElettronicaBody", "DatiGenerali", "DatiGeneraliDocumento")
                    r("Numero") = Valore(gen, "Numero")
                    r("Data") = Valore(gen, "Data")
                    r("Totale") = Valore(gen, "ImportoTotaleDocumento")
                Catch ex As Exception
                    r("Esito") = "File non leggibile: " & ex.Message
                End Try
            Next
        End Using
    End Sub

    Private Sub btnImporta_Click(sender As Object, e As EventArgs) Handles btnImporta.Click
        Cursor = Cursors.WaitCursor
        Dim n As Integer = 0
        For Each r As DataRow In dtFile.Rows
            ' Rows holding a read error or an earlier result are skipped, so pressing Importa a
            ' second time does not register the same row again.
            If Len2(r("Esito").ToString) <> 0 Then Continue For
            Try
                Dim x As XDocument = LeggiFile(r("File").ToString)
                ' A file can hold several bodies, and each is registered with the same supplier
                ' from the shared header; Esito is overwritten for each body, so the grid keeps
                ' only the last result, while n counts every successful body.
                For Each body As XElement In x.Root.Elements().Where(Function(el) el.Name.LocalName = "FatturaElettronicaBody")
                    r("Esito") = ImportaFattura(x.Root, body)
                    ' The count depends on the exact "Importata" prefix returned by
                    ' ImportaFattura; "Già importata" does not start with it and is not counted.
                    If r("Esito").ToString.StartsWith("Importata") Then n += 1
                Next
            Catch ex As Exception
                ' An exception stops the remaining bodies of this file, but bodies already
                ' registered are kept.
                r("Esito") = "Errore: " & ex.Message
            End Try
        Next
        Cursor = Cursors.Default
        MessageBoxAutoClose.Show("Fatture importate: " & n, "Importa XML")
    End Sub

#Region "Lettura del file"

    ''' <summary>
    ''' Legge un file FatturaPA. Da un .p7m (busta firmata) prende il documento XML contenuto, dal
    ''' primo "&lt;?xml" o "&lt;" del tag radice fino alla chiusura di FatturaElettronica.
    ''' </summary>
    Public Shared Function LeggiFile(ByVal strFile As String) As XDocument
        ' The whole file is decoded as UTF-8 even for a .p7m, and the search below finds the XML
        ' only where it appears as contiguous text inside the envelope.
        Dim dati() As Byte = File.ReadAllBytes(strFile)
        Dim testo As String = Encoding.UTF8.GetString(dati)
        ' The plain path needs a non-.p7m name and a first non-blank character of "<"; U+FEFF is
        ' trimmed because GetString keeps the byte-order mark as a character.
        If Not strFile.EndsWith(".p7m", StringComparison.OrdinalIgnoreCase) AndAlso testo.TrimStart(ChrW(&HFEFF), " "c, vbCr, vbLf, vbTab).StartsWith("<") Then
            Return XDocument.Parse(testo.TrimStart(ChrW(&HFEFF)))
        End If
        Dim inizio As Integer = testo.IndexOf("<?xml", StringComparison.Ordinal)
        If inizio < 0 Then inizio = testo.IndexOf("FatturaElettronica", StringComparison.Ordinal) - 1
        ' When "<?xml" was found, testo(inizio) is already '<' and the loop does not run.
        While inizio > 0 AndAlso testo(inizio) <> "<"c
            inizio -= 1
        End While
        ' The suffix matches both "</FatturaElettronica>" and "</p:FatturaElettronica>"; adding
        ' its 19 characters makes the cut end just after the '>'.
        Dim fine As Integer = testo.LastIndexOf("FatturaElettronica>", StringComparison.Ordinal)
        ' The message ends up in Esito, through the Catch of the calling button.
        If inizio < 0 OrElse fine < inizio Then Throw New InvalidDataException("contenuto FatturaPA non trovato")
        Return XDocument.Parse(testo.Substring(inizio, fine + "FatturaElettronica>".Length - inizio))
    End Function

    ''' <summary>Discendente lungo il percorso di nomi locali (gli elementi sono senza namespace o con il prefisso del tracciato).</summary>
    Private Shared Function Figlio(ByVal el As XElement, ParamArray percorso() As String) As XElement
        ' Each step takes the first direct child with that local name and ignores the namespace;
        ' the first missing step returns Nothing, and an empty path returns el itself.
        Dim corrente As XElement = el
        For Each nome As String In percorso
            If corrente Is Nothing Then Return Nothing
            corrente = corrente.Elements().FirstOrDefault(Function(c) c.Name.LocalName = nome)
        Next
        Return corrente
    End Function

    ''' <summary>
    ''' Gives "" for a missing node; Value joins the text of all descendants, then it is trimmed.
    ''' </summary>
    Private Shared Function Valore(ByVal el As XElement, ParamArray percorso() As String) As String
        Dim f As XElement = Figlio(el, percorso)
        Return If(f Is Nothing, "", f.Value.Trim)
    End Function

    ''' <summary>
    ''' Uses the invariant culture, so "1234.50" reads as 1234.5; empty or unparsable text leaves d
    ''' at 0, so a bad amount becomes 0 without any error.
    ''' </summary>
    Private Shared Function Numero(ByVal testo As String) As Decimal
        Dim d As Decimal
        Decimal.TryParse(testo, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d)
        Return d
    End Function

    ''' <summary>
    ''' The company name wins; otherwise the result is "Cognome Nome", and Trim removes the space
    ''' when one part is missing.
    ''' </summary>
    Private Shared Function NomeSoggetto(ByVal anagrafica As XElement) As String
        Dim den As String = Valore(anagrafica, "Denominazione")
        If Len2(den) <> 0 Then Return den
        Return Trim(Valore(anagrafica, "Cognome") & " " & Valore(anagrafica, "Nome"))
    End Function

#End Region

    ''' <summary>Registra una fattura (un FatturaElettronicaBody) e restituisce l'esito.</summary>
    Private Function ImportaFattura(ByVal radice As XElement, ByVal body As XElement) As String
        ' Supplier data always comes from the root header, shared by every body of the file.
        Dim ced As XElement = Figlio(radice, "FatturaElettronicaHeader", "CedentePrestatore")
        Dim anag As XElement = Figlio(ced, "DatiAnagrafici")
        ' Only IdCodice is read, not IdPaese, so the VAT number is stored without its country
        ' prefix.
        Dim strPiva As String = Valore(anag, "IdFiscaleIVA", "IdCodice")
        Dim strCF As String = Valore(anag, "CodiceFiscale")
        Dim strNome As String = NomeSoggetto(Figlio(anag, "Anagrafica"))
        Dim sedeEl As XElement = Figlio(ced, "Sede")
        Dim strIndirizzo As String = Trim(Valore(sedeEl, "Indirizzo") & " " & Valore(sedeEl, "NumeroCivico"))
        Dim strCap As String = Valore(sedeEl, "CAP"), strCitta As String = Valore(sedeEl, "Comune"), strProv As String = Valore(sedeEl, "Provincia")
        Dim strNazione As String = Valore(sedeEl, "Nazione")
        ' Nazione in the XML is an ISO code; it is replaced by the Tab_CodiciISOStati description
        ' when one is found, and kept as the code otherwise.
        If Len2(strNazione) <> 0 Then
            Dim descr As String = cl.sqlScalar_str("SELECT Descrizione FROM Tab_CodiciISOStati WHERE CodISO = '" & Replace(strNazione, "'", "''") & "'")
            If Len2(descr) <> 0 Then strNazione = descr.Trim
        End If

        ' The supplier is resolved before the duplicate check because the check keys on its ID; a
        ' supplier created here stays even if a later step throws.
        Dim intIDFornitore As Integer = TrovaOCreaFornitore(strNome, strPiva, strCF, strIndirizzo, strCap, strCitta, strProv, strNazione)

        Dim gen As XElement = Figlio(body, "DatiGenerali", "DatiGeneraliDocumento")
        Dim strNumFatt As String = Valore(gen, "Numero")
        ' ParseExact requires yyyy-MM-dd; a missing or differently formatted Data throws, and
        ' btnImporta records it as "Errore: ...".
        Dim dataFatt As Date = Date.ParseExact(Valore(gen, "Data"), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        ' A duplicate means the same supplier ID, type 3, supplier invoice number and date, with
        ' the date compared through FormattaDataISO.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabDocumenti WHERE IDAnagrafica = '" & intIDFornitore & "' AND TipoDocumento = '" & intTipoDocImport & "' AND NumFattFornitore = '" & Replace(strNumFatt, "'", "''") & "' AND DataFattFornitore = '" & FormattaDataISO(dataFatt) & "'", Nothing) > 0 Then
            Return "Già importata"
        End If

        ' Totali dal riepilogo IVA.
        Dim beni As XElement = Figlio(body, "DatiBeniServizi")
        ' The totals add up every DatiRiepilogo block, one per rate or nature; for example 100 at
        ' 22% (imposta 22) and 50 at 10% (imposta 5) give imponibile 150 and imposta 27.
        Dim totImponibile As Decimal = 0, totImposta As Decimal = 0
        For Each rie As XElement In beni.Elements().Where(Function(el) el.Name.LocalName = "DatiRiepilogo")
            totImponibile += Numero(Valore(rie, "ImponibileImporto"))
            totImposta += Numero(Valore(rie, "Imposta"))
        Next
        Dim totIvato As Decimal = Numero(Valore(gen, "ImportoTotaleDocumento"))
        ' ImportoTotaleDocumento is optional; when it is absent or zero the total is rebuilt,
        ' giving 177 in the example above.
        If totIvato = 0 Then totIvato = totImponibile + totImposta
        ' The withholding is taken out of the amount to pay: with a total of 177 and a withholding
        ' of 20, 157 is registered.
        Dim ritenuta As Decimal = Numero(Valore(gen, "DatiRitenuta", "ImportoRitenuta"))

        ' The registration date and year are today's, not the invoice date; the invoice's own
        ' number and date go into strNumFatt and dataFatt, passed further on.
        Dim dataReg As Date = DataNow.Date
        Dim intAnno As Integer = dataReg.Year
        Dim intNumDoc As Integer = SQL_NuovoNumeroDoc(intAnno, Nothing, intTipoDocImport)
        Dim strCassa As String = Trim(_IdentificativoCASSA())
        Dim strNote As String = "Importata da fattura elettronica " & strNumFatt & " del " & dataFatt.ToShortDateString
        ' Every Causale element is joined with spaces and added to the note on a new line.
        Dim strCausale As String = String.Join(" ", gen.Elements().Where(Function(el) el.Name.LocalName = "Causale").Select(Function(el) el.Value.Trim))
        If Len2(strCausale) <> 0 Then strNote &= vbCrLf & strCausale

        SQL_RegistraNuovoDoc(intTipoDocImport, "", intIDFornitore, 2, 0, strNome, strIndirizzo, strCitta, strProv, strCap, strNazione, strPiva, strCF,
                             strNome, strIndirizzo, strCitta, strProv, strCap, strNazione, 0,
                             intNumDoc, Nothing, CStr(intNumDoc), intAnno, dataReg, "", "", "", "", "", "", "",
                             0, totImponibile, totImposta, totIvato, totIvato - ritenuta, "", strNote, Nothing, "", 0, intIDUtenteConnesso, 0,
                             "", 0D, 0D, "", 0D, 0D, 0, 0, CSng(ritenuta), 0, 0, 0D, totIvato - ritenuta, 0D, False,
                             strNumFatt, dataFatt, "", Nothing, strCassa, DataNow.ToShortTimeString, False, 0, False, False, 0, "",
                             "", "", "", "", "", 0, "", "", "", "", "", 0, "", "", False, 0D, 0D, False,
                             "", "", "", "", "", "", "", "", 0, Me.Name)
        ' The new header's ID is read back by type and cash identifier; the lines and instalments
        ' link to it, so zero stops the import before any of them is written.
        Dim intIDDoc As Integer = SQL_UltimoIDDocRegistrato(intTipoDocImport, strCassa)
        If intIDDoc = 0 Then Return "Errore: documento non registrato"

        ' Righe.
        For Each linea As XElement In beni.Elements().Where(Function(el) el.Name.LocalName = "DettaglioLinee")
            ' For a 0% line with a Natura, the first VAT code with that nature is used; otherwise,
            ' or if none is found, the first code with the same rate; if neither exists the ID
            ' stays 0.
            Dim aliquota As Decimal = Numero(Valore(linea, "AliquotaIVA"))
            Dim natura As String = Valore(linea, "Natura")
            Dim strCondIva As String = "AliquotaIva = " & aliquota.ToString(Globalization.CultureInfo.InvariantCulture)
            Dim intIDCodIva As Integer = 0
            If aliquota = 0 AndAlso Len2(natura) <> 0 Then intIDCodIva = cl._sqlScalar_int("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE AliquotaIva = 0 AND Natura = '" & Replace(natura, "'", "''") & "'", Nothing)
            If intIDCodIva = 0 Then intIDCodIva = cl._sqlScalar_int("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE " & strCondIva, Nothing)
            Dim totale As Decimal = Numero(Valore(linea, "PrezzoTotale"))
            ' Tax is computed per line and rounded to cents, so 33.33 at 22% gives 7.3326 and then
            ' 7.33; the header uses the summary totals, so the line sums can differ from it by
            ' cents.
            Dim imposta As Decimal = Math.Round(totale * aliquota / 100, 2)
            ' Come Form_RegFatture.ScriviNeiDettagli: importo, codice IVA, descrizione, imponibile e imposta.
            SQl_InsertInTabRegFatturaPagamenti_Dettaglio(intIDDoc, totale, intIDCodIva, aliquota, Valore(linea, "Descrizione"), totale, imposta, 0, Valore(linea, "Ritenuta") = "SI", 0, 0, 0, False)
        Next

        ' Rate.
        For Each det As XElement In body.Elements().Where(Function(el) el.Name.LocalName = "DatiPagamento").SelectMany(Function(p) p.Elements().Where(Function(el) el.Name.LocalName = "DettaglioPagamento"))
            Dim strMP As String = Valore(det, "ModalitaPagamento")
            ' The ModalitaPagamento code is translated through TabCodificaFattPA type 'MP'; an
            ' unknown code gives an empty description.
            Dim strTipoPag As String = cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE TipoCodifica = 'MP' AND Codifica = '" & Replace(strMP, "'", "''") & "'")
            Dim strScad As String = Valore(det, "DataScadenzaPagamento")
            ' An instalment with no due date falls due on the invoice date.
            Dim dataScad As Date = If(Len2(strScad) = 0, dataFatt, Date.ParseExact(strScad, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
            Dim importo As Decimal = Numero(Valore(det, "ImportoPagamento"))
            ' Only the first line of the note is passed, so the Causale added earlier is left out
            ' of the payment.
            SQL_RegistraPagamenti(0, Trim(strTipoPag), dataScad.ToShortDateString, importo, False, False, True, intTipoDocImport, strNote.Split(CChar(vbCr))(0), intIDDoc, strNumFatt,
                                  dataFatt.ToShortDateString, totIvato, intIDFornitore, strNome, "Banca", Nothing, importo, 0D, 0, False, 0, 0, "", Valore(det, "IBAN"),
                                  2, False, "", Trim(strTipoPag), False, Nothing, False, False)
        Next
        ' btnImporta counts results by the "Importata" prefix, so this text must keep it.
        Return "Importata (documento " & intNumDoc & ")"
    End Function

    ''' <summary>Fornitore con la stessa partita IVA o codice fiscale, altrimenti un nuovo fornitore.</summary>
    Private Function TrovaOCreaFornitore(strNome As String, strPiva As String, strCF As String, strIndirizzo As String, strCap As String, strCitta As String, strProv As String, strNazione As String) As Integer
        Dim id As Integer = 0
        ' The VAT number is tried first, then the tax code, and only among records marked as
        ' suppliers; MIN picks the lowest ID if there are several. With both values empty a new
        ' supplier is always created.
        If Len2(strPiva) <> 0 Then id = cl._sqlScalar_int("SELECT MIN(IDAnagrafica) FROM ANAGRAFICA WHERE Piva = '" & Replace(strPiva, "'", "''") & "' AND (bitFornitore = 'True' OR TipoContatto = 2)", Nothing)
        If id = 0 AndAlso Len2(strCF) <> 0 Then id = cl._sqlScalar_int("SELECT MIN(IDAnagrafica) FROM ANAGRAFICA WHERE CodiceFiscale = '" & Replace(strCF, "'", "''") & "' AND (bitFornitore = 'True' OR TipoContatto = 2)", Nothing)
        If id <> 0 Then Return id
        ' The new record is a supplier (TipoContatto 2) with tipologia 1, belonging to the current
        ' company, and both name fields hold strNome.
        Dim par As New Dictionary(Of String, Object) From {
            {"@TipoContatto", 2}, {"@IDTipologia", 1}, {"@IDAzienda", intIDAziendaCorrente}, {"@DescrizioneNominativo", strNome}, {"@RagSociale", strNome},
            {"@Piva", strPiva}, {"@CodiceFiscale", strCF}, {"@Indirizzo", strIndirizzo}, {"@Cap", strCap}, {"@Città", strCitta},
            {"@Provincia", strProv}, {"@Nazione", strNazione}, {"@bitCliente", False}, {"@bitFornitore", True}, {"@bitDisabilita", False}}
        ' IDTipologia 1 (Società): le schede dei documenti leggono la tipologia senza controllare il NULL.
        cl._ExecuteNonQueryParam("INSERT INTO ANAGRAFICA ([TipoContatto], [IDTipologia], [IDAzienda], [DescrizioneNominativo], [RagSociale], [Piva], [CodiceFiscale], [Indirizzo], [Cap], [Città], [Provincia], [Nazione], [bitCliente], [bitFornitore], [bitDisabilita]) " &
                                 "VALUES (@TipoContatto, @IDTipologia, @IDAzienda, @DescrizioneNominativo, @RagSociale, @Piva, @CodiceFiscale, @Indirizzo, @Cap, @Città, @Provincia, @Nazione, @bitCliente, @bitFornitore, @bitDisabilita)", par)
        ' The new ID is taken as the highest supplier ID, which is expected to be the row just
        ' inserted.
        Return cl._sqlScalar_int("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE TipoContatto = 2", Nothing)
    End Function

End Class
