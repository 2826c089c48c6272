Partial Public Class frmArtSottoscortaPerOrdine
    Inherits Form

    ''' <summary>
    ''' Writes one detail line of document intIDDoc for each grid row listed in
    ''' collectionArtSelezionati, then recalculates the document totals once with CalcoloTotaliDoc
    ''' after the loop, so the totals include every line saved. It relies on intTipoDocumento,
    ''' FormPadre and Owner being set beforehand. When FormPadre names one of the three known forms,
    ''' Owner must really be of that type, or the CType casts below throw InvalidCastException.
    ''' </summary>
    Public Sub ScriviNeiDettagli(intIDDoc As Integer, collectionArtSelezionati As Microsoft.VisualBasic.Collection, intIDAnagr As Integer)
        ' Collects the non-zero article IDs of the saved lines, but only when the document type is
        ' 5.
        Dim arrResult As ArrayList = New ArrayList()

        Dim intCommessa As Integer 'IdCommessa in fase di aggiornamento AbbinaCommesseDoc
        Dim arrCommesseAperte As New ArrayList 'abbina gli ID delle commesse importate in stampa - fase di aggiornamento AbbinaCommesseDoc

        Dim strSQL As String
        Dim aliquotaNr As Decimal

        Dim blnNonApplicarePesoProdotto As Boolean
        Dim ScaricaMagazzino As Boolean
        Dim blnCalcolaMatRitAcconto As Boolean
        Dim intIDTipoContoST As Integer
        Dim IDCentroDiCosto As Integer
        Dim unitàMisura As String
        Dim idTipoImpostaST As String
        Dim IDcodiceIva As Integer
        Dim impostaDicNr As Decimal
        Dim TotaleImposta As Decimal
        Dim listino As Integer
        Dim Descrizione As String
        Dim strCategoriaArt As String
        Dim sconto As Decimal
        Dim imponibN As Decimal
        Dim sconto1 As Decimal
        Dim sconto2 As Decimal
        Dim sconto3 As Decimal
        Dim quantita As Decimal
        Dim TotImposta As Decimal
        Dim CodArt As String
        Dim IDArt As Integer
        Dim intIDCategoria As Integer
        Dim intIDDocOriginario As Integer
        Dim intIDTipoDocOriginario As Integer
        Dim SerialeLotto As String
        Dim DataScadenzaLotto As String
        Dim DataProduzLotto As String
        Dim NumColli As Single
        Dim intIDDicIntento As Integer
        Dim strNumProtocollo As String
        Dim dtDataRicevuta As String
        Dim intIDBuono As Integer
        Dim intIDForn As Integer
        Dim strNomeForn As String
        Dim intIDTipologiaArt As Integer
        Dim strTaglia As String
        Dim strColore As String
        Dim intIDTaglia As Integer
        Dim intIDColore As Integer
        Dim QtaConsegnata As Decimal
        Dim QtaDaConsegnare As Decimal
        Dim NumeroDocumento As String
        Dim DescrizioneDoc As String
        Dim annoNumDoc As Integer
        Dim IDCatSottoCatDocum As Integer
        Dim EsclusoIntrastat As Boolean
        Dim FatturaFornitore As Boolean
        Dim TotImponibileRicavo As Decimal
        Dim FattorK1 As Decimal
        Dim FattorK2 As Decimal

        ' The default numbering suffix for the current document type; a value whose Len2 is zero
        ' is normalised to an empty string so that the concatenation below always has a string to
        ' append.
        Dim strNumerazPredef As String = SQL_NumerazionePredef(intTipoDocumento)
        If Len2(strNumerazPredef) = 0 Then
            strNumerazPredef = ""
        End If
        Dim strNumerazAnnoPredef As String
        ' The year part of the number comes from the owner form's txtNumerazAnno box when the form
        ' was opened from one of the three known owners; FormPadre must match the owner's real
        ' type for the cast to succeed.
        If FormPadre = "Form_Documenti" Then
            strNumerazAnnoPredef = Trim(CType(Owner, Form_Documenti).txtNumerazAnno.Text)
        ElseIf FormPadre = "FormSkIntervento" Then
            'Vengo dalla form clonedoc e quindi dalla form di macrointervento
            strNumerazAnnoPredef = Trim(CType(Owner, FormSkIntervento).txtNumerazAnno.Text)
        ElseIf FormPadre = "VBTouch_Screen" Then
            strNumerazAnnoPredef = Trim(CType(Owner, VBTouch_Screen).txtNumerazAnno.Text)
        Else
            ' With any other owner there is no numbering box to read, so a slash plus the current
            ' year is used instead.
            strNumerazAnnoPredef = "/" & DataNow.Year
        End If
        ' The full number is the stored number, the year part and the default numbering, each
        ' trimmed; for example a stored " 15 ", a year part "/A" and a numbering " B" give
        ' "15/AB".
        NumeroDocumento = Trim(cl.sqlScalar_str("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")) & strNumerazAnnoPredef & Trim(strNumerazPredef)

        ' The description uses the owner's DataDoc text and is only built for the three known
        ' owners; for any other owner DescrizioneDoc stays unassigned.
        If FormPadre = "Form_Documenti" Then
            DescrizioneDoc = strNomeDocumento & " N° " & Trim(NumeroDocumento) & " del " & CType(Owner, Form_Documenti).DataDoc.Text
        ElseIf FormPadre = "FormSkIntervento" Then   'Vengo dalla form clonedoc e quindi dalla form di macrointervento
            DescrizioneDoc = strNomeDocumento & " N° " & Trim(NumeroDocumento) & " del " & CType(Owner, FormSkIntervento).DataDoc.Text
        ElseIf FormPadre = "VBTouch_Screen" Then
            DescrizioneDoc = strNomeDocumento & " N° " & Trim(NumeroDocumento) & " del " & CType(Owner, VBTouch_Screen).DataDoc.Text
        End If

        ' This trimmed number is passed unchanged to every line saved in the loop.
        NumeroDocumento = Trim(NumeroDocumento)

        ' RecuperaRagioneSociale is called even for an ID of zero, while the contact-type lookup
        ' runs only for a real registry entry.
        RecuperaRagioneSociale(intIDAnagr)
        If intIDAnagr <> 0 Then
            SQL_RicavaTipoContatto(intIDAnagr)
        End If

        ' annoNum is declared outside the loop and is set again for every row from the Anno cell
        ' or the current year.
        Dim annoNum As Integer
        Dim nrGiorni1 As Integer

        ' Each item of the collection is used as the row index into dgDettagli, so the collection
        ' must hold valid row indexes of that grid.
        For Each posizione In collectionArtSelezionati
            'Recupera anno numerazione
            If Len2(dgDettagli.Item("Anno", posizione).Value) = 0 Then
                annoNum = DataNow.Year
            Else
                annoNum = dgDettagli.Item("Anno", posizione).Value
                If annoNum = 0 Then
                    annoNum = DataNow.Year
                End If
            End If
            ' From here on each cell whose Len2 is zero gets a neutral default (empty text, zero
            ' or False), so the saved line never receives an empty cell for these fields.
            If Len2(dgDettagli.Item("CodArticolo", posizione).Value) = 0 Then
                CodArt = ""
            Else
                CodArt = dgDettagli.Item("CodArticolo", posizione).Value
            End If
            If Len2(dgDettagli.Item("categoria", posizione).Value) = 0 Then
                strCategoriaArt = ""
            Else
                strCategoriaArt = dgDettagli.Item("categoria", posizione).Value
            End If
            ' SottoCategoria and Marca are only assigned when the cell has content and are not
            ' passed to the save call below.
            Dim SottoCategoria As String
            If Len2(dgDettagli.Item("col_SottoCategoria", posizione).Value) <> 0 Then
                SottoCategoria = dgDettagli.Item("col_SottoCategoria", posizione).Value
            End If
            Dim Marca As String
            If Len2(dgDettagli.Item("col_Marca", posizione).Value) <> 0 Then
                Marca = dgDettagli.Item("col_Marca", posizione).Value
            End If
            If Len2(dgDettagli.Item("Descrizione", posizione).Value) = 0 Then
                Descrizione = ""
            Else
                Descrizione = dgDettagli.Item("Descrizione", posizione).Value
            End If
            If Len2(dgDettagli.Item("UnitàM", posizione).Value) = 0 Then
                unitàMisura = ""
            Else
                unitàMisura = dgDettagli.Item("UnitàM", posizione).Value
            End If
            If Len2(dgDettagli.Item("Quantità", posizione).Value) = 0 Then
                quantita = 0
            Else
                quantita = dgDettagli.Item("Quantità", posizione).Value
            End If
            ' An empty price-list cell falls back to list 1 rather than 0.
            If Len2(dgDettagli.Item("Listino", posizione).Value) = 0 Then
                listino = 1
            Else
                listino = dgDettagli.Item("Listino", posizione).Value
            End If
            Dim ProvvNormalizzata As Decimal
            Dim PrzUnit As Decimal

            ' The unit price is read from the four-decimal price column.
            If Len2(dgDettagli.Item("PrzUnit4dec", posizione).Value) = 0 Then
                PrzUnit = 0
            Else
                PrzUnit = dgDettagli.Item("PrzUnit4dec", posizione).Value
            End If

            If Len2(dgDettagli.Item("Sconto1", posizione).Value) = 0 Then
                sconto1 = 0
            Else
                sconto1 = dgDettagli.Item("Sconto1", posizione).Value
            End If
            If Len2(dgDettagli.Item("Sconto2", posizione).Value) = 0 Then
                sconto2 = 0
            Else
                sconto2 = dgDettagli.Item("Sconto2", posizione).Value
            End If
            If Len2(dgDettagli.Item("Sconto3", posizione).Value) = 0 Then
                sconto3 = 0
            Else
                sconto3 = dgDettagli.Item("Sconto3", posizione).Value
            End If
            ' The taxable total and the tax amount are taken as they stand in the grid; no
            ' arithmetic on quantity, price or discounts is done here.
            If Len2(dgDettagli.Item("TotaleImponibile", posizione).Value) = 0 Then
                imponibN = 0
            Else
                imponibN = dgDettagli.Item("TotaleImponibile", posizione).Value
            End If
            If Len2(dgDettagli.Item("TotaleImposta", posizione).Value) = 0 Then
                TotaleImposta = 0
            Else
                TotaleImposta = dgDettagli.Item("TotaleImposta", posizione).Value
            End If
            'Recupera IDCodiceArticolo
            If Len2(dgDettagli.Item("IDarticolo", posizione).Value) = 0 Then
                IDArt = 0
            Else
                IDArt = dgDettagli.Item("IDarticolo", posizione).Value
            End If
            'Recupera IDCodiceCategoria
            If Len2(dgDettagli.Item("IDCategorie", posizione).Value) = 0 Then
                intIDCategoria = 0
            Else
                intIDCategoria = dgDettagli.Item("IDCategorie", posizione).Value
            End If

            'Recupera IdAliquotaIva
            IDcodiceIva = dgDettagli.Item("IDCodIva", posizione).Value

            ' The VAT rate is looked up from the VAT code ID read from IDCodIva, and both are
            ' saved on the line.
            aliquotaNr = SQL_RicavaAliqIva(IDcodiceIva)

            ' Commission, markup percentage and purchase price all default to zero, so a row
            ' without cost data is saved with zero margin values.
            If Len2(dgDettagli.Item("Provv", posizione).Value) = 0 Then
                ProvvNormalizzata = 0
            Else
                ProvvNormalizzata = dgDettagli.Item("Provv", posizione).Value
            End If
            Dim PercentRic As Decimal
            If Len2(dgDettagli.Item("percentRic", posizione).Value) = 0 Then
                PercentRic = 0
            Else
                PercentRic = dgDettagli.Item("percentRic", posizione).Value
            End If
            Dim prezzoAcquisto As Decimal
            If Len2(dgDettagli.Item("prezzoAcquisto", posizione).Value) = 0 Then
                prezzoAcquisto = 0
            Else
                prezzoAcquisto = dgDettagli.Item("prezzoAcquisto", posizione).Value
            End If
            If Len2(dgDettagli.Item("CalcRitAcconto", posizione).Value) = 0 Then
                blnCalcolaMatRitAcconto = False
            Else
                blnCalcolaMatRitAcconto = dgDettagli.Item("CalcRitAcconto", posizione).Value
            End If
            Dim IDMagazzino As Integer
            If Len2(dgDettagli.Item("colIDMagazzino", posizione).Value) = 0 Then
                IDMagazzino = 0
            Else
                IDMagazzino = dgDettagli.Item("colIDMagazzino", posizione).Value
            End If
            If Len2(dgDettagli.Item("IDTipoConto", posizione).Value) = 0 Then
                intIDTipoContoST = 0
            Else
                intIDTipoContoST = dgDettagli.Item("IDTipoConto", posizione).Value
            End If

            ' The origin document's ID and type both default to zero when the row was not carried
            ' over from another document.
            If Len2(dgDettagli.Item("IDDocIncluso", posizione).Value) = 0 Then
                intIDDocOriginario = 0
            Else
                intIDDocOriginario = dgDettagli.Item("IDDocIncluso", posizione).Value
            End If

            If Len2(dgDettagli.Item("IDTipoDocIncluso", posizione).Value) = 0 Then
                intIDTipoDocOriginario = 0
            Else
                intIDTipoDocOriginario = dgDettagli.Item("IDTipoDocIncluso", posizione).Value
            End If

            If Len2(dgDettagli.Item("ScaricaMagazzino", posizione).Value) = 0 Then
                ScaricaMagazzino = False
            Else
                ScaricaMagazzino = dgDettagli.Item("ScaricaMagazzino", posizione).Value
            End If

            ' The lot fields are checked with IsDBNull rather than Len2, so a database null
            ' becomes Nothing instead of an empty string.
            If Not IsDBNull(dgDettagli.Item("SerialeLotto", posizione).Value) Then
                SerialeLotto = dgDettagli.Item("SerialeLotto", posizione).Value
            Else
                SerialeLotto = Nothing
            End If

            If Not IsDBNull(dgDettagli.Item("DataScadLotto", posizione).Value) Then
                DataScadenzaLotto = dgDettagli.Item("DataScadLotto", posizione).Value
            Else
                DataScadenzaLotto = Nothing
            End If

            If Not IsDBNull(dgDettagli.Item("DataProdLotto", posizione).Value) Then
                DataProduzLotto = dgDettagli.Item("DataProdLotto", posizione).Value
            Else
                DataProduzLotto = Nothing
            End If

            If Not IsDBNull(dgDettagli.Item("NumColli", posizione).Value) Then
                NumColli = dgDettagli.Item("NumColli", posizione).Value
            Else
                NumColli = 0
            End If

            ' A missing letter-of-intent reference is saved as ID zero and an empty protocol
            ' number, with Nothing as the receipt date.
            If Not IsDBNull(dgDettagli.Item("colIDDicIntento", posizione).Value) Then
                intIDDicIntento = dgDettagli.Item("colIDDicIntento", posizione).Value
            Else
                intIDDicIntento = 0
            End If
            If Not IsDBNull(dgDettagli.Item("colNumProtocollo", posizione).Value) Then
                strNumProtocollo = dgDettagli.Item("colNumProtocollo", posizione).Value
            Else
                strNumProtocollo = ""
            End If
            If Not IsDBNull(dgDettagli.Item("colDataRicevuta", posizione).Value) Then
                dtDataRicevuta = dgDettagli.Item("colDataRicevuta", posizione).Value
            Else
                dtDataRicevuta = Nothing
            End If

            If Not IsDBNull(dgDettagli.Item("colIDBuono", posizione).Value) Then
                intIDBuono = dgDettagli.Item("colIDBuono", posizione).Value
            End If

            ' A supplier ID of zero marks a row with no reference supplier.
            If Len2(dgDettagli.Item("IdFornRiferimento", posizione).Value) <> 0 Then
                intIDForn = dgDettagli.Item("IdFornRiferimento", posizione).Value
            Else
                intIDForn = 0
            End If
            strNomeForn = dgDettagli.Item("NomeFornitoreRif", posizione).Value

            If Len2(dgDettagli.Item("IDTipologiaArt", posizione).Value) = 0 Then
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = dgDettagli.Item("IDTipologiaArt", posizione).Value
            End If


            ' Size and colour texts default to empty strings on null, and their IDs default to
            ' zero, so text and ID are read independently of each other.
            If Not IsDBNull(dgDettagli.Item("Taglia", posizione).Value) Then
                strTaglia = dgDettagli.Item("Taglia", posizione).Value
            Else
                strTaglia = ""
            End If

            If Not IsDBNull(dgDettagli.Item("Colore", posizione).Value) Then
                strColore = dgDettagli.Item("Colore", posizione).Value
            Else
                strColore = ""
            End If

            If Len2(dgDettagli.Item("IDTaglia", posizione).Value) = 0 Then
                intIDTaglia = 0
            Else
                intIDTaglia = dgDettagli.Item("IDTaglia", posizione).Value
            End If

            If Len2(dgDettagli.Item("IDColore", posizione).Value) = 0 Then
                intIDColore = 0
            Else
                intIDColore = dgDettagli.Item("IDColore", posizione).Value
            End If

            ' Delivered and still-to-deliver quantities are copied from the grid with zero as the
            ' default, and no check ties them to the row's quantity.
            If Len2(dgDettagli.Item("QtaConsegnata", posizione).Value) = 0 Then
                QtaConsegnata = 0
            Else
                QtaConsegnata = dgDettagli.Item("QtaConsegnata", posizione).Value
            End If

            If Len2(dgDettagli.Item("QtaDaConsegnare", posizione).Value) = 0 Then
                QtaDaConsegnare = 0
            Else
                QtaDaConsegnare = dgDettagli.Item("QtaDaConsegnare", posizione).Value
            End If

            If Len2(dgDettagli.Item("IDCentroDiCosto", posizione).Value) = 0 Then
                IDCentroDiCosto = 0
            Else
                IDCentroDiCosto = dgDettagli.Item("IDCentroDiCosto", posizione).Value
            End If
            ' Per document type the three flags are set together. For type 12 (a credit note, per
            ' the comment) the row's stock-unload flag is moved into FatturaFornitore and stock
            ' unloading is turned off, so a row flagged True is saved with FatturaFornitore True
            ' and ScaricaMagazzino False.
            If intTipoDocumento = 12 Then 'Se nota credito
                EsclusoIntrastat = False
                FatturaFornitore = ScaricaMagazzino
                ScaricaMagazzino = False

            ElseIf intTipoDocumento = 14 Then  'Se fattura del fornitore
                ' For type 14 (a supplier invoice, per the comment) the line is marked as excluded
                ' from Intrastat and the row's stock-unload flag is kept as read.
                EsclusoIntrastat = True
                FatturaFornitore = False
                ScaricaMagazzino = ScaricaMagazzino
            Else
                ' For every other type both the Intrastat exclusion and FatturaFornitore are False
                ' and the stock-unload flag is left unchanged.
                EsclusoIntrastat = False
                FatturaFornitore = False
                ScaricaMagazzino = ScaricaMagazzino
            End If
            If Len2(dgDettagli.Item("TotImponibileRicavo", posizione).Value) = 0 Then
                TotImponibileRicavo = 0
            Else
                TotImponibileRicavo = dgDettagli.Item("TotImponibileRicavo", posizione).Value
            End If

            ' Lines written from this form are never marked as somministrazione.
            Dim blnSomministrazione As Boolean = False

            ' The dates go through ToNullableDate: an empty date cell holds "" (InserisciArticoloInRiga).
            ' The arguments are positional, so their order must match SQL_RegistraDettagliDoc
            ' exactly; the literal zeros and the final False are fixed values not taken from the
            ' grid, and every row of the same call shares NumeroDocumento, annoNum and intIDAnagr.
            SQL_RegistraDettagliDoc(intIDDoc, intTipoDocumento, NumeroDocumento, CodArt, Descrizione, strCategoriaArt, unitàMisura, aliquotaNr,
                                quantita, listino, PrzUnit, 0, sconto1, sconto2, sconto3, TotaleImposta, imponibN, IDArt, IDcodiceIva, annoNum,
                                intIDCategoria, PercentRic, prezzoAcquisto, ProvvNormalizzata, blnCalcolaMatRitAcconto, IDMagazzino,
                                intIDTipoContoST, intIDDocOriginario, intIDTipoDocOriginario, ScaricaMagazzino, FatturaFornitore, SerialeLotto,
                                ToNullableDate(DataScadenzaLotto), intIDTipologiaArt, 0, intIDTaglia, intIDColore, strTaglia, strColore, intIDForn, strNomeForn,
                                ToNullableDate(DataProduzLotto), QtaConsegnata, QtaDaConsegnare, IDCentroDiCosto, EsclusoIntrastat, NumColli, blnSomministrazione, TotImponibileRicavo, intIDAnagr, intIDDicIntento, strNumProtocollo, ToNullableDate(dtDataRicevuta), 0, 0, 0, 0, False)

            ' Only type 5 documents record article IDs here, and rows with article ID zero are
            ' skipped so that only real articles are collected.
            If intTipoDocumento = 5 Then
                If IDArt <> 0 Then
                    arrResult.Add(IDArt)
                End If
            End If

        Next

        'Totalizzatore della merce
        CalcoloTotaliDoc(intIDDoc)
    End Sub

End Class
