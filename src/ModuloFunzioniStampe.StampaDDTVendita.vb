Imports Microsoft.Reporting.WinForms

Partial Module ModuloFunzioniStampe

    ''' <summary>
    ''' Builds and returns the list of ReportViewer parameters for printing one sales delivery note,
    ''' identified by intIDDocDDT. It first turns the per-VAT-rate totals into four parallel text
    ''' columns (taxable amount, tax, rate, description), one line per rate. It then builds the
    ''' payment due-date text and sums the taxable amount of detail rows flagged for withholding
    ''' tax. Next it gathers the company, recipient, destination and logo data, applying the demo
    ''' overrides if needed, and adds the fixed parameters. Finally it adds one set of document,
    ''' transport and vehicle parameters for each row of the document header dataset.
    ''' </summary>
    Public Function Parametri_StampaDDTVendita(intIDDocDDT As Integer, bitStampaPrzIvati As Boolean,
                                               intDataProdLottoUgualeDataDoc As Integer, strMOdelloReport As String)

        Dim strDatiAzienda As String
        ' Most of these are filled inside the header-row loop further down, so they hold the
        ' values of the last row read.
        Dim strPathLogo, strNomeIntestDitta, Denominazione, Denom, DatiDestin, DatiDestinaz,
            strNoteGeneriche, strNotePieDiPagina, DataDoc, strNumerazDoc, TotaleImponibile,
            TotaleIVA, TotaleIvato, ModalitàPagamento, DescrizioneSpesa, PrezzoSpesa, AliqIVASpesa,
            scontoPercent, CausaleTrasporto, SpedizioneMezzo, Vettore, Porto, ColliAspetto, Peso,
            ColliNum, DataTrasporto, OraTrasporto As String, intIdDestin As Integer, scontoApplicato, scontoApplicato2 As Single,
            percRitAcconto, RitAccontoPercent, ImportoRitAcconto As String, sngRitAccontoPercent, sngPercImponRitAcc, importoSuPercRitAcc As Single, NettoAPagare As String
        ' Starts at zero so that the withholding loop below can add each flagged row's taxable
        ' amount to it directly.
        Dim DescMezzoPagamento, scadenzepagamento As String, sngSommaImponibileIVA As Single = 0.0, sngSommaImponibileRitAcconto As Decimal = 0
        Dim strDestinatario As String
        Dim strDestinazione As String


        '
        ' Somma imponibile IVA e salvare i dati in un dataset temporaneo
        '
        Dim TotaleImpon As Decimal, TotaleIvaRiga As Decimal, dsTempImponIVA As DataSet = SQL_DSSommaAliquotaIVA(intIDDocDDT), SommaImponib,
            SommaIVA, sommaAliqIva As String, strFormatoTotali As String, dsScadenzeRatePagamento As DataSet, bytNumCampoScadenza As Byte = 1,
            dsDatiDoc As DataSet, sngImporto As Decimal, ImportoPrevisto As String, sommaDescIva, dsEst, DatiDestred As String, dsInfoAziende As DataSet

        ' Each row of dsTempImponIVA is one VAT-rate group of the document; every pass appends one
        ' CRLF-terminated line to each of the four column strings, keeping them aligned row by row
        ' on the print.
        For bytRowsCount = 0 To dsTempImponIVA.Tables(0).Rows.Count - 1

            '
            ' Ricavo e converto in decimale il totale imponibile, e sommo sul totale imponibile
            '
            TotaleImpon = dsTempImponIVA.Tables(0).Rows(bytRowsCount).Item("TotaleImponibile")
            ' A String ignores numeric format specifiers, so the accumulated text passes through
            ' unchanged and only the new value is formatted. For example, with SQL_intNumDecTotDoc
            ' = 2 and groups of 100 and 50, the result is "100.00" CRLF "50.00" CRLF (separators
            ' follow the current culture): a column of values, not a total.
            SommaImponib = String.Format("{0:N" & Convert.ToString(SQL_intNumDecTotDoc) & "}", SommaImponib) &
                String.Format("{0:N" & Convert.ToString(SQL_intNumDecTotDoc) & "}", TotaleImpon) & Chr(13) & Chr(10)

            '
            ' Ricavo e converto in decimale il totale dell'IVA applicata, e sommo sul totale IVA
            '
            TotaleIvaRiga = dsTempImponIVA.Tables(0).Rows(bytRowsCount).Item("TotaleImposta")
            ' Builds the tax column the same way as the taxable column, one formatted amount per
            ' VAT group.
            SommaIVA = String.Format("{0:N" & Convert.ToString(SQL_intNumDecTotDoc) & "}", SommaIVA) &
                String.Format("{0:N" & Convert.ToString(SQL_intNumDecTotDoc) & "}", TotaleIvaRiga) & Chr(13) & Chr(10)

            '
            ' Ricavo e converto in decimale l'aliquota IVA
            '
            Dim AliqIvaRiga As Decimal = dsTempImponIVA.Tables(0).Rows(bytRowsCount).Item("AliquotaIVA")
            ' "{0:N}" uses the culture's default of two decimals, so a rate of 22 appears as
            ' "22.00".
            sommaAliqIva = String.Format("{0:N}", sommaAliqIva) & String.Format("{0:N}", AliqIvaRiga) & Chr(13) & Chr(10)

            '
            ' Ricavo la descrizione dell'aliquota IVA di riga
            '
            Dim DescAliqIvaCorrente As String = SQL_RicavaDescrIva(dsTempImponIVA.Tables(0).Rows(bytRowsCount).Item("IDCodiceIva"))
            ' The description comes from a separate lookup by IDCodiceIva and is appended in the
            ' same order, so line n of every column refers to the same VAT group.
            sommaDescIva = sommaDescIva & DescAliqIvaCorrente & Chr(13) & Chr(10)
        Next

        '
        ' Se non ci sono dati di Aliquota, Imponibile e Imposta, allora li valorizzo sulla stampa a 0
        '
        If SommaImponib = Nothing Then SommaImponib = String.Format("{0:N3}", "0")
        If SommaIVA = Nothing Then SommaIVA = String.Format("{0:N3}", "0")
        ' Only the three numeric columns get this fallback; sommaDescIva stays Nothing when there
        ' are no VAT rows.
        If sommaAliqIva = Nothing Then sommaAliqIva = String.Format("{0:N}", "0")

        '
        ' Formattazione tipo numeri con il seguente formato 0.000
        '
        strFormatoTotali = RicavaFormattazioneNumeri(2, _TipoValuta)


        '
        ' Recupero scadenze pagamenti
        '
        dsScadenzeRatePagamento = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocDDT & "'", "DataScadenzaRata")
        ' Installments are filtered by IDDocumento, and the counter is 1-based so it can be
        ' printed directly as the installment number while row index is counter - 1.
        For bytNumRataCorrente As Integer = 1 To dsScadenzeRatePagamento.Tables(0).Rows.Count

            '
            ' Compongo testo scadenza pagamento rata
            '
            Dim DataScadenzaRata As String = dsScadenzeRatePagamento.Tables(0).Rows(bytNumRataCorrente - 1)("DataScadenzaRata")
            Dim ImportoRata As Decimal = dsScadenzeRatePagamento.Tables(0).Rows(bytNumRataCorrente - 1)("ImportoRata")
            ' For example, with five installments, "Scad. 1" to "Scad. 4" go to scadenzepagamento
            ' and "Scad. 5" to Datidestred, which follows them in par_Scadenze. Each line is
            ' "Scad. n: date", six spaces, then the amount formatted with strFormatoTotali.
            If bytNumRataCorrente <= 4 Then '4 scadenze vanno messe nella stampa
                scadenzepagamento = scadenzepagamento & "Scad. " & bytNumRataCorrente & ": " & DataScadenzaRata & Space(6) & Format(ImportoRata, strFormatoTotali) & Chr(13) & Chr(10)
            Else
                Datidestred = Datidestred & "Scad. " & bytNumRataCorrente & ": " & DataScadenzaRata & Space(6) & Format(ImportoRata, strFormatoTotali) & Chr(13) & Chr(10)
            End If
        Next

        '
        ' Ricavo la somma dell'imponibile soggetto a ritenuta d'acconto
        '
        dsDatiDoc = DSTabDocumenti_Dettaglio(intIDDocDDT, False)
        ' Sums TotaleImponibile over the detail rows whose CalcRitAcconto is True. For example,
        ' rows of 100 (True), 50 (False) and 30 (null) give 100.
        For Indice As Integer = 0 To dsDatiDoc.Tables(0).Rows.Count - 1
            sngImporto = dsDatiDoc.Tables(0).Rows(Indice)("TotaleImponibile")
            ' A null flag is written back into the in-memory row as False, so the comparison on
            ' the next line never meets DBNull.
            If dsDatiDoc.Tables(0).Rows(Indice)("CalcRitAcconto") Is DBNull.Value Then dsDatiDoc.Tables(0).Rows(Indice)("CalcRitAcconto") = False
            If dsDatiDoc.Tables(0).Rows(Indice)("CalcRitAcconto") = True Then sngSommaImponibileRitAcconto = sngSommaImponibileRitAcconto + sngImporto
        Next


        ' Ricavo Dati Ditta
        strDatiAzienda = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocDDT)

        ' Recupero destinatario
        strDestinatario = RecuperaDestinatario(intIDDocDDT)

        ' Recupero destinazione
        strDestinazione = RecuperaDestinazione(intIDDocDDT)

        '
        ' Preparo array per l'invio dei dati al Report 
        '
        Dim dsInfoAziend As DataSet = DSAziendaCorrente()
        ' If the company dataset has several rows, the values from the last row win; with no rows,
        ' Denominazione and strPathLogo stay Nothing.
        For bytContaRecord As Integer = 0 To dsInfoAziend.Tables(0).Rows.Count - 1
            '
            ' Aggiungo i dati dell'azienda corrente alla stampa, gestendo la possibilità che in Azienda siano vuoti dati importanti
            '
            Denominazione = Trim(dsInfoAziend.Tables(0).Rows(bytContaRecord).Item("Denominazione"))
            ' The logo source depends on _tipologiaPathLogo(). "Locale" uses RecuperPathLogo(),
            ' "NoCopia" uses the company's PathFileLogo column, and any other value leaves
            ' strPathLogo unset.
            If _tipologiaPathLogo() = "Locale" Then
                strPathLogo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                If Convert.ToString(dsInfoAziend.Tables(0).Rows(bytContaRecord).Item("PathFileLogo")).Trim Is Nothing Then
                    strPathLogo = ""
                Else
                    ' Convert.ToString turns a DBNull PathFileLogo into an empty string, so a
                    ' missing column gives an empty path rather than an exception.
                    strPathLogo = Convert.ToString(dsInfoAziend.Tables(0).Rows(bytContaRecord).Item("PathFileLogo")).Trim
                End If
            End If
        Next

        ' The demo overrides must come after the company data is read so that they replace it. The
        ' notes set here are read again from the document row in the loop below, which is why that
        ' loop repeats the demo override.
        If verDemoLimitIns = True Then
            '
            ' Versione demo: dati di prova al posto dei dati aziendali
            '
            Denominazione = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & Chr(13) & Chr(10) & "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNomeIntestDitta = "AZIENDA DI PROVA - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            strNotePieDiPagina = "AZIENDA DI PROVA - versione di valutazione"
        End If

        ' Gives the report parameter an empty string rather than Nothing when the document has no
        ' installments.
        If scadenzepagamento = Nothing Then scadenzepagamento = "" 'gestisce assenza altri dati pagamento
        If DatiDestin = Nothing Then DatiDestin = "" 'gestisce assenza altri dati pagamento


        ' Every name added to this list must match a parameter declared in the report definition
        ' chosen by the caller.
        Dim listParam As New List(Of ReportParameter)

        ' This assignment runs after the demo block, so the document title always comes from
        ' _IntestStampeDDT(), even in the demo version.
        strNomeIntestDitta = _IntestStampeDDT() 'Nome intestazione della stampa (DDT- FATTURA- NOTA DI CREDITO, ecc..)

        '
        ' Creazione della lista di parametri da inviare al Report
        '
        listParam.Add(New ReportParameter("par_NomeDocumento", Trim(strNomeIntestDitta)))

        ' The integer setting is passed as text; the report reads it back from
        ' "par_DataProdUgualedataDoc".
        listParam.Add(New ReportParameter("par_DataProdUgualedataDoc", Convert.ToString(intDataProdLottoUgualeDataDoc)))

        ' The visibility of each lot column is looked up with the report parameter's own name as
        ' key.
        listParam.Add(New ReportParameter("par_HiddenScadLotto", _MostraColInDDT("par_HiddenScadLotto")))
        listParam.Add(New ReportParameter("par_HiddenDataProdLotto", _MostraColInDDT("par_HiddenDataProdLotto")))

        listParam.Add(New ReportParameter("par_PathFileLogo", strPathLogo))
        ' The decimal-place settings reach the report as text through VB's implicit conversion to
        ' String.
        listParam.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        listParam.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))
        listParam.Add(New ReportParameter("par_Denominazione", Trim(Denominazione)))
        listParam.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        listParam.Add(New ReportParameter("par_Destinatario", Trim(strDestinatario)))
        listParam.Add(New ReportParameter("par_Destinazione", Trim(strDestinazione)))
        listParam.Add(New ReportParameter("par_SommaImponibile", SommaImponib))
        listParam.Add(New ReportParameter("par_SommaImposta", SommaIVA))
        listParam.Add(New ReportParameter("par_iva", sommaAliqIva))
        listParam.Add(New ReportParameter("par_DescrizioneIVA", sommaDescIva))
        listParam.Add(New ReportParameter("par_Scadenze", scadenzepagamento & Datidestred))
        ' The Boolean is converted to "True" or "False" for the report parameter.
        listParam.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))

        ' Only the "Modello4" layout receives the footer logo parameter, so only that report
        ' definition is expected to declare par_PathLogoPiePagina.
        If strMOdelloReport = "Modello4" Then
            Dim strPathLogoFilePiePagina As String = Trim(_pathFileLogoPiePagina)
            listParam.Add(New ReportParameter("par_PathLogoPiePagina", strPathLogoFilePiePagina))
        End If


        '
        ' Dettaglio DDT, recupero dati
        '
        Dim dsDDTView As DataSet = DSTabDocumenti(intIDDocDDT)

        ' A full set of document-level parameters is added for each header row, so a header
        ' dataset with no rows leaves all of these parameters out of the list.
        For bytContaRecord As Integer = 0 To dsDDTView.Tables(0).Rows.Count - 1
            '
            ' Recupero dati 
            '
            '
            ' Controllo presenza di valori nel dataset
            '
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("ModalitàPagamento") Is DBNull.Value Then
                ModalitàPagamento = ""
            Else
                ModalitàPagamento = Trim(dsDDTView.Tables(0).Rows(bytContaRecord).Item("ModalitàPagamento"))
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("DescrizioneSpesa") Is DBNull.Value Then
                DescrizioneSpesa = ""
            Else
                DescrizioneSpesa = Trim(dsDDTView.Tables(0).Rows(bytContaRecord).Item("DescrizioneSpesa"))
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("PrezzoSpesa") Is DBNull.Value Then
                PrezzoSpesa = ""
            Else
                PrezzoSpesa = Trim(dsDDTView.Tables(0).Rows(bytContaRecord).Item("PrezzoSpesa"))
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("AliqIVASpesa") Is DBNull.Value Then
                AliqIVASpesa = ""
            Else
                AliqIVASpesa = Trim(dsDDTView.Tables(0).Rows(bytContaRecord).Item("AliqIVASpesa"))
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("IDDestinazione") Is DBNull.Value Then
                intIdDestin = 0
            Else
                intIdDestin = dsDDTView.Tables(0).Rows(bytContaRecord).Item("IDDestinazione")
            End If
            ' A missing discount prints as "0" with no percent sign, while a stored value such as
            ' 10 prints as "10%".
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("Sconto") Is DBNull.Value Then
                scontoPercent = "0"
            Else
                scontoPercent = dsDDTView.Tables(0).Rows(bytContaRecord).Item("Sconto") & "%"
            End If
            ' Without a stored percentage, withholding tax is taken on 100% of the taxable amount.
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("percSuImponRitAcc") Is DBNull.Value Then
                sngPercImponRitAcc = 100
            Else
                sngPercImponRitAcc = dsDDTView.Tables(0).Rows(bytContaRecord).Item("percSuImponRitAcc")
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("percRitAcconto") Is DBNull.Value Then
                sngRitAccontoPercent = 0
            Else
                sngRitAccontoPercent = dsDDTView.Tables(0).Rows(bytContaRecord).Item("percRitAcconto")
            End If
            ' The label uses the sum computed before the loop. For example, a 20% rate on 100% of
            ' 1500 gives "Rit.Acconto (20%)" CRLF "sul 100 % di 1,500.00" (number formatted in the
            ' current culture).
            If sngRitAccontoPercent <> 0 Then 'solo se percentuale del ritenuta d'acconto è maggiore di 0
                Dim dblRitenutadaAcconto As String = String.Format("{0:N}", sngSommaImponibileRitAcconto)
                percRitAcconto = "Rit.Acconto (" & sngRitAccontoPercent & "%)" & Chr(13) & Chr(10) & "sul " & sngPercImponRitAcc & " % di " & dblRitenutadaAcconto
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("RitAcconto") Is DBNull.Value Then
                ImportoRitAcconto = ""
            Else
                ImportoRitAcconto = dsDDTView.Tables(0).Rows(bytContaRecord).Item("RitAcconto")
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("NettoAPagare") Is DBNull.Value Then
                NettoAPagare = ""
            Else
                NettoAPagare = dsDDTView.Tables(0).Rows(bytContaRecord).Item("NettoAPagare")
            End If
            ' Null notes are kept as Nothing rather than an empty string, and are passed to the
            ' report that way unless the demo override replaces them.
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("NoteGeneriche") Is DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = dsDDTView.Tables(0).Rows(bytContaRecord).Item("NoteGeneriche")
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("NotePieDiPagina") Is DBNull.Value Then
                strNotePieDiPagina = Nothing
            Else
                strNotePieDiPagina = dsDDTView.Tables(0).Rows(bytContaRecord).Item("NotePieDiPagina")
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("DataDocumento") Is DBNull.Value Then
                DataDoc = Nothing
            Else
                DataDoc = dsDDTView.Tables(0).Rows(bytContaRecord).Item("DataDocumento")
            End If

            ' Number and totals are read without a DBNull check, so the document row must have
            ' values in them for the conversion to String to succeed. The transport columns go
            ' through Convert.ToString, so a null one gives "".
            strNumerazDoc = dsDDTView.Tables(0).Rows(bytContaRecord).Item("Numerazione")
            TotaleImponibile = dsDDTView.Tables(0).Rows(bytContaRecord).Item("TotaleImponibile")
            TotaleIVA = dsDDTView.Tables(0).Rows(bytContaRecord).Item("TotaleIVA")
            TotaleIvato = dsDDTView.Tables(0).Rows(bytContaRecord).Item("TotaleIvato")
            CausaleTrasporto = Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("CausaleTrasporto"))
            SpedizioneMezzo = Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("SpedizioneMezzo"))
            Vettore = Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Vettore"))
            Porto = Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Porto"))
            ColliAspetto = Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("ColliAspetto"))
            ' Weight and number of packages are trimmed, unlike the other transport fields, which
            ' are passed exactly as stored.
            Peso = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Peso")))
            ColliNum = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("ColliNum")))
            ' Transport date and time are optional and fall back to empty strings.
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("DataTrasporto") Is DBNull.Value Then
                DataTrasporto = ""
            Else
                DataTrasporto = dsDDTView.Tables(0).Rows(bytContaRecord).Item("DataTrasporto")
            End If
            If dsDDTView.Tables(0).Rows(bytContaRecord).Item("OraTrasporto") Is DBNull.Value Then
                OraTrasporto = ""
            Else
                OraTrasporto = dsDDTView.Tables(0).Rows(bytContaRecord).Item("OraTrasporto")
            End If

            ' VB's Trim returns an empty string for Nothing, so a missing document date prints as
            ' blank.
            listParam.Add(New ReportParameter("par_DataDoc", Trim(DataDoc)))
            listParam.Add(New ReportParameter("par_NumDocumento", Trim(strNumerazDoc)))
            listParam.Add(New ReportParameter("valTotImponibile", TotaleImponibile))
            listParam.Add(New ReportParameter("valTotIVA", TotaleIVA))
            listParam.Add(New ReportParameter("valTotIvato", TotaleIvato))
            listParam.Add(New ReportParameter("par_ModalitàPagamento", ModalitàPagamento))
            listParam.Add(New ReportParameter("par_DescrizioneSpesa", DescrizioneSpesa))
            listParam.Add(New ReportParameter("par_PrezzoSpesa", PrezzoSpesa))
            listParam.Add(New ReportParameter("par_AliqIvaSpesa", AliqIVASpesa))
            listParam.Add(New ReportParameter("par_Sconto", scontoPercent))
            ' This demo override is applied after the notes are read from the row, so it is the
            ' one that reaches the report.
            If verDemoLimitIns = True Then
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strNotePieDiPagina = "AZIENDA DI PROVA - versione di valutazione"
            End If

            listParam.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            listParam.Add(New ReportParameter("par_NotePieDiPagina", strNotePieDiPagina))

            listParam.Add(New ReportParameter("par_CausaleTrasporto", CausaleTrasporto))
            listParam.Add(New ReportParameter("par_SpedizioneMezzo", SpedizioneMezzo))
            listParam.Add(New ReportParameter("par_Vettore", Vettore))
            listParam.Add(New ReportParameter("par_Porto", Porto))
            listParam.Add(New ReportParameter("par_ColliAspetto", ColliAspetto))
            listParam.Add(New ReportParameter("par_Peso", Peso))
            listParam.Add(New ReportParameter("par_ColliNum", ColliNum))
            listParam.Add(New ReportParameter("par_DataTrasporto", DataTrasporto))
            listParam.Add(New ReportParameter("par_OraTrasporto", OraTrasporto))

            ' These are declared inside the loop, so each header row gets its own vehicle values.
            Dim par_Marca, par_ModelloVeicolo, par_Targa, par_Telaio, par_KmPercorsi As String

            ' The vehicle columns (make, model, plate, chassis, mileage) are turned into text
            ' before Trim, so a null column gives "".
            par_Marca = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Marca")))
            par_ModelloVeicolo = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("ModelloAutomezzo")))
            par_Targa = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Targa")))
            par_Telaio = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("Telaio")))
            par_KmPercorsi = Trim(Convert.ToString(dsDDTView.Tables(0).Rows(bytContaRecord).Item("KmPercorsi")))

            listParam.Add(New ReportParameter("par_Marca", par_Marca))
            listParam.Add(New ReportParameter("par_ModelloVeicolo", par_ModelloVeicolo))
            listParam.Add(New ReportParameter("par_Targa", par_Targa))
            listParam.Add(New ReportParameter("par_Telaio", par_Telaio))
            listParam.Add(New ReportParameter("par_KmPercorsi", par_KmPercorsi))

        Next bytContaRecord

        ' The caller receives the complete list and applies it to the report; the order of entries
        ' follows the order in which they were added.
        Return listParam

    End Function


End Module
