Imports System.Data.SqlClient
Imports System.IO
Imports ObveVik.ModSQL_TabFoglioEsercizio
Imports Microsoft.Reporting.WinForms

Partial Module ModuloFunzioniStampe

    ' questa funzione mi serve per passare tutti gli argomenti a quelli del report
    Public Function Parametri_StampaPreventivoVendita(ByVal intIDDocPrev As Integer,
                                                      ByVal bitStampaPrzIvati As Boolean,
                                                      ByVal bitNascondiIntestazStampa As Boolean,
                                                      ByVal bitNascondiTotIvati As Boolean,
                                                      ByVal strMOdelloReport As String)

        ' Returns a List(Of ReportParameter) built in the order below; the function has no
        ' declared return type, so callers receive it as Object. Text values are passed as
        ' strings, and the two decimal counts let the report apply its own number format.
        Dim strDatiAzienda As String
        ' per i cliente al posto della ragione sociale potremmo inserire il nome del condominio
        Dim strDestinatario As String
        Dim strDestinazione As String
        Dim strPathFileLogo As String
        Dim strDataDoc As String
        Dim strNumDoc As String
        Dim strPorto As String
        Dim strTotImponibile As String
        Dim strTotIVA As String
        Dim strTotIvato As String
        Dim strModalitàPagamento As String
        Dim strDescrizioneSpesa As String
        Dim strPrezzoSpesa As String
        Dim strAliqIvaSpesa As String
        Dim strDescrizioneIVA As String
        Dim strPagamento As String
        Dim strRestoPagamento As String
        Dim strSconto As String
        Dim strDataTrasporto As String
        Dim strOraTrasporto As String
        Dim decTotImponibile As Decimal
        Dim sinTotImponibile As Decimal
        Dim decAliqIVADet As Decimal
        Dim decTotIva As Decimal
        ' Running sum of the taxable amount of detail lines flagged for withholding tax, used only
        ' in the text of the withholding message.
        Dim sinSommaImponib As Decimal
        Dim strRitAcconto As String
        Dim sinSommaRitAcconto As Single
        Dim strNettoAPagare As String
        Dim sinPercRitAcconto As Single
        Dim sinPercImponRitAcc As Single
        Dim strMsgRitAcconto As String
        Dim strNoteGeneriche As String
        Dim strNotePiePagina As String
        Dim intIDDestinazione As Integer
        Dim strMarca As String
        Dim strModelloVeicolo As String
        Dim strTarga As String
        Dim strTelaio As String
        Dim strKmPercorsi As String
        Dim strAbbuono As String
        Dim strPercAbbuono As String
        Dim sinCoeffRisc As Single
        Dim decCoeffRisc As Decimal
        Dim sinImportoAbbuono As Single
        Dim strImportoAbbuono As String
        Dim strColliNum As String
        Dim strColliAspetto As String
        Dim strPeso As String
        Dim strCausaleTrasporto As String
        Dim strSpedizioneMezzo As String
        Dim strVettore As String
        Dim strDenominazione As String
        Dim strPathLogoPiePagina As String


        ' AGGIUNTA PER LA GESTIONE DELL'IVA AGGISTICA
        strMsgRitAcconto = "Rit.Acconto "

        ' calcolo somma sulla generica aliquota iva DEL DOCUMENTO
        Dim tblSommaDocIva As DataSet = SQL_DSSommaAliquotaIVA(intIDDocPrev)
        Dim strFormTot As String

        ' Each VAT-summary row appends one line to each of four parallel strings, so line k of the
        ' taxable, tax, rate and description columns all belong to the same VAT rate.
        For n As Integer = 0 To tblSommaDocIva.Tables(0).Rows.Count - 1
            decTotImponibile = CDec(tblSommaDocIva.Tables(0).Rows(n).Item("TotaleImponibile"))
            ' A String argument ignores the N format, so the previous text is kept as it is and
            ' only the new amount is formatted; with two total decimals and rows of 1000 and 250.5
            ' the result is "1,000.00", newline, "250.50", newline, with separators from the
            ' current culture.
            strTotImponibile = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strTotImponibile) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", decTotImponibile) & vbNewLine
            decTotIva = CDec(tblSommaDocIva.Tables(0).Rows(n).Item("TotaleImposta"))
            strTotIVA = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strTotIVA) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", decTotIva) & vbNewLine
            decAliqIVADet = CDec(tblSommaDocIva.Tables(0).Rows(n).Item("AliquotaIVA"))
            ' Rates use the default N format, which gives two decimals, so a 22 rate prints as
            ' "22.00".
            strAliqIvaSpesa = String.Format("{0:N}", strAliqIvaSpesa) & String.Format("{0:N}", decAliqIVADet) & vbNewLine
            ' Looks up the printable VAT description from the row's VAT code id, so exempt or
            ' special rates print their own wording.
            Dim strDescriIva As String = SQL_RicavaDescrIva(tblSommaDocIva.Tables(0).Rows(n).Item("IDCodiceIva"))
            strDescrizioneIVA = strDescrizioneIVA & strDescriIva & vbNewLine
        Next

        ' In VB a String compared with Nothing is also equal when it is empty, so a document with
        ' no VAT rows prints "0" in each of these three columns instead of a blank.
        If strTotImponibile = Nothing Then
            strTotImponibile = String.Format("{0:N3}", "0")
        End If

        If strTotIVA = Nothing Then
            strTotIVA = String.Format("{0:N3}", "0")
        End If

        If strAliqIvaSpesa = Nothing Then
            strAliqIvaSpesa = String.Format("{0:N}", "0")
        End If

        Dim strFormNum As String = RicavaFormattazioneNumeri(2, _TipoValuta)

        Dim tblRateFatt As DataSet = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocPrev & "'", "DataScadenzaRata")
        Dim intNumMaxRata As Integer = 1
        For n As Integer = 0 To tblRateFatt.Tables(0).Rows.Count - 1
            Dim tmp_strDataScadRata As String = tblRateFatt.Tables(0).Rows(n).Item("DataScadenzaRata")
            Dim tmp_valRata As Decimal = CDec(tblRateFatt.Tables(0).Rows(n).Item("ImportoRata"))
            If intNumMaxRata <= 4 Then
                strPagamento = strPagamento & "Scad. " & intNumMaxRata & ": " & tmp_strDataScadRata & Space(6) & Format(tmp_valRata, strFormNum) & vbNewLine
            Else
                strRestoPagamento = strRestoPagamento & "Scad. " & intNumMaxRata & ": " & tmp_strDataScadRata & Space(6) & Format(tmp_valRata, strFormNum) & vbNewLine
            End If
            intNumMaxRata += 1
        Next

        ' gestione dell'iva aggistica
        Dim tblTotDettagli As DataSet = DSTabDocumenti_Dettaglio(intIDDocPrev, False)

        ' questi campi mi servono per la gestione del ritorno di acconto
        For n As Integer = 0 To tblTotDettagli.Tables(0).Rows.Count - 1
            ' Reads each detail line's taxable amount as a Decimal, so large totals keep their cents.
            sinTotImponibile = CDec(tblTotDettagli.Tables(0).Rows(n).Item("TotaleImponibile"))
            ' calcolo RIT ACCONTO
            If tblTotDettagli.Tables(0).Rows(n).Item("CalcRitAcconto") Is DBNull.Value Then
                ' Sets a missing flag to False in the in-memory table only, so the Boolean
                ' comparison below never receives DBNull.
                tblTotDettagli.Tables(0).Rows(n).Item("CalcRitAcconto") = False
            End If
            ' dico semplicemente che se è un documento di RITENUTA ACCONTO eseguo l'addizione
            If tblTotDettagli.Tables(0).Rows(n).Item("CalcRitAcconto") = True Then
                ' Only flagged lines count. For example, lines of 600 (flagged), 400 (flagged) and
                ' 200 (not flagged) give 1000.
                sinSommaImponib = sinSommaImponib + sinTotImponibile
            End If
        Next

        ' Company heading text and recipient blocks come from helpers that take the document id,
        ' so they can differ from one document to another.
        strDatiAzienda = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocPrev)

        strDestinatario = RecuperaDestinatario(intIDDocPrev)
        strDestinazione = RecuperaDestinazione(intIDDocPrev)

        Dim tblAzienda As DataSet = DSAziendaCorrente()
        For n As Integer = 0 To tblAzienda.Tables(0).Rows.Count - 1
            ' If the company query returned several rows, the name and logo of the last row would
            ' win.
            strDenominazione = Trim(tblAzienda.Tables(0).Rows(n).Item("Denominazione"))

            ' aggiungo 797 per gestire anche il path del logo
            If _tipologiaPathLogo() = "Locale" Then
                strPathFileLogo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                If Convert.ToString(tblAzienda.Tables(0).Rows(n).Item("PathFileLogo")).Trim Is Nothing Then
                    strPathFileLogo = ""
                Else
                    strPathFileLogo = Convert.ToString(tblAzienda.Tables(0).Rows(n).Item("PathFileLogo")).Trim
                End If
            End If
        Next

        ' 15/10/2019 aggiunta gestione del diverso intestazione se DEMO
        If verDemoLimitIns = True Then
            ' The demo version replaces the heading and notes here. The notes are overwritten
            ' again inside the document loop, so they are forced once more further down.
            strDenominazione = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & vbNewLine & "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            strNotePiePagina = "AZIENDA DI PROVA - versione di valutazione"
        End If

        Dim strDatiFattEntiPub As String = ""
        Dim strPagamentoFE As String = ""

        If strPagamento = Nothing Then
            strPagamento = ""
        End If

        If strRestoPagamento = Nothing Then
            strRestoPagamento = ""
        End If

        Dim reportParameters As New List(Of ReportParameter)
        ' The report title comes from the quote heading setting, not from the document row.
        Dim strIntestDoc As String = _IntestStampePrev()

        ' The two visibility flags are passed unchanged from the caller, so the report decides how
        ' to read each one.
        reportParameters.Add(New ReportParameter("par_NomeDocumento", strIntestDoc))
        reportParameters.Add(New ReportParameter("par_VisIntestazioneAzienda", bitNascondiIntestazStampa))
        reportParameters.Add(New ReportParameter("par_VisTotaliIvato", bitNascondiTotIvati))
        reportParameters.Add(New ReportParameter("par_PathFileLogo", strPathFileLogo))
        reportParameters.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        reportParameters.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))

        reportParameters.Add(New ReportParameter("par_Denominazione", Trim(strDenominazione)))
        reportParameters.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        reportParameters.Add(New ReportParameter("par_Destinatario", Trim(strDestinatario)))
        reportParameters.Add(New ReportParameter("par_Destinazione", Trim(strDestinazione)))

        ' These four parameters are added now, while the strings still hold the per-rate lists.
        ' Later the document loop reuses strTotImponibile, strTotIVA and strAliqIvaSpesa for the
        ' document-level values.
        reportParameters.Add(New ReportParameter("par_SommaImponibile", strTotImponibile))
        reportParameters.Add(New ReportParameter("par_SommaImposta", strTotIVA))
        reportParameters.Add(New ReportParameter("par_iva", strAliqIvaSpesa))
        reportParameters.Add(New ReportParameter("par_DescrizioneIVA", strDescrizioneIVA))
        reportParameters.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))

        Dim tblDatiDoc As DataSet = DSTabDocumenti(intIDDocPrev)
        ' Document-level parameters are added once per returned row. The code expects exactly one
        ' row: with no rows none of them are added, and with several rows the same names would be
        ' added more than once.
        For n As Integer = 0 To tblDatiDoc.Tables(0).Rows.Count - 1
            ' VB And evaluates both sides, so the model setting is always read. The footer logo
            ' and IBAN parameters exist only for "Modello4" when that setting is on, and the
            ' report model must not need them otherwise.
            If strMOdelloReport = "Modello4" And _StampaPreventiviMod4() = True Then
                strPathLogoPiePagina = Trim(_pathFileLogoPiePagina)
                reportParameters.Add(New ReportParameter("par_PathLogoPiePagina", strPathLogoPiePagina))
                reportParameters.Add(New ReportParameter("par_IBAN", strIBAN_Azienda))
            End If
            ' Missing optional fields become empty strings, so the report prints a blank instead
            ' of receiving Nothing.
            If tblDatiDoc.Tables(0).Rows(n).Item("ModalitàPagamento") Is DBNull.Value Then
                strModalitàPagamento = "" ' "Non definita"
            Else
                strModalitàPagamento = Trim(tblDatiDoc.Tables(0).Rows(n).Item("ModalitàPagamento"))
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("DescrizioneSpesa") Is DBNull.Value Then
                strDescrizioneSpesa = ""
            Else
                strDescrizioneSpesa = Trim(CStr(tblDatiDoc.Tables(0).Rows(n).Item("DescrizioneSpesa")))
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("PrezzoSpesa") Is DBNull.Value Then
                strPrezzoSpesa = ""
            Else
                strPrezzoSpesa = Trim(CStr(tblDatiDoc.Tables(0).Rows(n).Item("PrezzoSpesa")))
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("AliqIVASpesa") Is DBNull.Value Then
                strAliqIvaSpesa = ""
            Else
                strAliqIvaSpesa = Trim(CStr(tblDatiDoc.Tables(0).Rows(n).Item("AliqIVASpesa")))
            End If

            ' When the destination id is missing, intIDDestinazione keeps its previous value,
            ' which is 0 on the first row.
            If Not tblDatiDoc.Tables(0).Rows(n).Item("IDDestinazione") Is DBNull.Value Then
                intIDDestinazione = CInt(tblDatiDoc.Tables(0).Rows(n).Item("IDDestinazione"))
            End If

            ' A missing discount prints as "0" with no percent sign, while a stored value gets
            ' one, so 10 becomes "10%".
            If tblDatiDoc.Tables(0).Rows(n).Item("Sconto") Is DBNull.Value Then
                strSconto = "0"
            Else
                strSconto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("Sconto") & "%")
            End If

            ' Missing withholding data defaults to 100 percent of the taxable base and a rate of
            ' 0, and a rate of 0 then selects the short message below.
            If tblDatiDoc.Tables(0).Rows(n).Item("percSuImponRitAcc") Is DBNull.Value Then
                sinPercImponRitAcc = 100
            Else
                sinPercImponRitAcc = tblDatiDoc.Tables(0).Rows(n).Item("percSuImponRitAcc")
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("percRitAcconto") Is DBNull.Value Then
                sinPercRitAcconto = 0
            Else
                sinPercRitAcconto = tblDatiDoc.Tables(0).Rows(n).Item("percRitAcconto")
            End If

            ' la stampo soltanto la dove deve esserci
            If sinPercRitAcconto = 0 Then
                strMsgRitAcconto = "Rit.Acconto "
            Else
                ' Example: a rate of 20, a base of 50 and a flagged sum of 1000 give "Rit.Acconto
                ' (20%)", a line break, then "sul 50 % di 1,000.00".
                Dim strTotImp As String = String.Format("{0:N}", sinSommaImponib)
                strMsgRitAcconto = "Rit.Acconto (" & sinPercRitAcconto & "%)" & vbNewLine & "sul " & sinPercImponRitAcc & " % di " & strTotImp
            End If

            ' 23/01/2020 aggiunta condizione perchè con una ritenuta accotno != 0 non mi stampava oppportunamente
            strRitAcconto = Nothing
            If tblDatiDoc.Tables(0).Rows(n).Item("RitAcconto") Is DBNull.Value Then
                strRitAcconto = ""
            Else
                strRitAcconto = tblDatiDoc.Tables(0).Rows(n).Item("RitAcconto")
            End If

            ' Net amount, notes and date stay Nothing when missing rather than becoming empty.
            ' Trim turns a Nothing date into an empty string when it is added below.
            If tblDatiDoc.Tables(0).Rows(n).Item("NettoAPagare") Is DBNull.Value Then
                strNettoAPagare = Nothing
            Else
                strNettoAPagare = tblDatiDoc.Tables(0).Rows(n).Item("NettoAPagare")
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("NoteGeneriche") Is DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = tblDatiDoc.Tables(0).Rows(n).Item("NoteGeneriche")
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("NotePieDiPagina") Is DBNull.Value Then
                strNotePiePagina = Nothing
            Else
                strNotePiePagina = tblDatiDoc.Tables(0).Rows(n).Item("NotePieDiPagina")
            End If

            If tblDatiDoc.Tables(0).Rows(n).Item("DataDocumento") Is DBNull.Value Then
                strDataDoc = Nothing
            Else
                strDataDoc = tblDatiDoc.Tables(0).Rows(n).Item("DataDocumento")
            End If

            strNumDoc = tblDatiDoc.Tables(0).Rows(n).Item("Numerazione")
            ' From here on these variables hold the document totals as stored on the document row.
            ' They feed the val* parameters, not the per-rate lists already added above.
            strTotImponibile = tblDatiDoc.Tables(0).Rows(n).Item("TotaleImponibile")
            strTotIVA = tblDatiDoc.Tables(0).Rows(n).Item("TotaleIVA")
            strTotIvato = tblDatiDoc.Tables(0).Rows(n).Item("TotaleIvato")

            strCausaleTrasporto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("CausaleTrasporto"))
            strSpedizioneMezzo = CStr(tblDatiDoc.Tables(0).Rows(n).Item("SpedizioneMezzo"))
            strVettore = CStr(tblDatiDoc.Tables(0).Rows(n).Item("Vettore"))
            strPorto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("Porto"))
            strColliAspetto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("ColliAspetto"))
            strPeso = Trim(CStr(tblDatiDoc.Tables(0).Rows(n).Item("Peso")))
            strColliNum = Trim(CStr(tblDatiDoc.Tables(0).Rows(n).Item("ColliNum")))
            If Not tblDatiDoc.Tables(0).Rows(n).Item("DataTrasporto") Is DBNull.Value Then
                strDataTrasporto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("DataTrasporto"))
            End If
            If Not tblDatiDoc.Tables(0).Rows(n).Item("OraTrasporto") Is DBNull.Value Then
                strOraTrasporto = CStr(tblDatiDoc.Tables(0).Rows(n).Item("OraTrasporto"))
            End If

            ' Trim from Microsoft.VisualBasic returns an empty string for Nothing, so a document
            ' without a date still yields a parameter.
            reportParameters.Add(New ReportParameter("par_DataDoc", Trim(strDataDoc)))
            ' aggiunto per far vedere la data sulla stampa
            reportParameters.Add(New ReportParameter("par_NumDocumento", Trim(strNumDoc)))

            reportParameters.Add(New ReportParameter("valTotImponibile", strTotImponibile))
            reportParameters.Add(New ReportParameter("valTotIVA", strTotIVA))
            reportParameters.Add(New ReportParameter("valTotIvato", strTotIvato))

            reportParameters.Add(New ReportParameter("par_ModalitàPagamento", strModalitàPagamento))
            reportParameters.Add(New ReportParameter("par_DescrizioneSpesa", strDescrizioneSpesa))
            reportParameters.Add(New ReportParameter("par_PrezzoSpesa", strPrezzoSpesa))
            reportParameters.Add(New ReportParameter("par_AliqIvaSpesa", strAliqIvaSpesa))
            reportParameters.Add(New ReportParameter("par_Sconto", strSconto))

            ' Converting the Single gives text without a percent sign, so the report can format
            ' the rate itself.
            reportParameters.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(sinPercRitAcconto)))
            reportParameters.Add(New ReportParameter("par_RitAcconto", strRitAcconto))
            reportParameters.Add(New ReportParameter("par_NettoAPagare", strNettoAPagare))
            reportParameters.Add(New ReportParameter("par_MsgRitAcconto", strMsgRitAcconto))

            ' Forced again here because the assignments above replaced the demo notes with the
            ' document's own notes.
            If verDemoLimitIns = True Then
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strNotePiePagina = "AZIENDA DI PROVA - versione di valutazione"
            End If

            reportParameters.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            reportParameters.Add(New ReportParameter("par_NotePieDiPagina", strNotePiePagina))

            ' questi servono ma vanno gestiti
            Dim strMarcaDoc As String = (Trim(tblDatiDoc.Tables(0).Rows(n).Item("Marca"))).ToString
            Dim strModDoc As String = (Trim(tblDatiDoc.Tables(0).Rows(n).Item("ModelloAutomezzo"))).ToString
            Dim strTargaDoc As String = (Trim(tblDatiDoc.Tables(0).Rows(n).Item("Targa"))).ToString
            Dim strTelaioDoc As String = (Trim(tblDatiDoc.Tables(0).Rows(n).Item("Telaio"))).ToString
            Dim strKmPercorsiDoc As String = (Trim(tblDatiDoc.Tables(0).Rows(n).Item("KmPercorsi"))).ToString

            ' Vehicle details are read straight from the document row, so a quote for a car
            ' carries its make, model, plate, chassis number and mileage.
            reportParameters.Add(New ReportParameter("par_Marca", strMarcaDoc))
            reportParameters.Add(New ReportParameter("par_ModelloVeicolo", strModDoc))
            reportParameters.Add(New ReportParameter("par_Targa", strTargaDoc))
            reportParameters.Add(New ReportParameter("par_Telaio", strTelaioDoc))
            reportParameters.Add(New ReportParameter("par_KmPercorsi", strKmPercorsiDoc))
        Next

        ' The caller assigns this list to the report. Every parameter that the report model
        ' declares must be present in it.
        Return reportParameters
    End Function
    ''' <summary>
    ''' Builds the smaller parameter set for a counter receipt: heading, date, cash tendered, change
    ''' and the VAT-inclusive total. The bitStampaPrzIvati argument is not read.
    ''' </summary>
    Public Function Parametri_StampaVBancoSuPOS(ByVal intIDDocFattura As Integer,
                                                ByVal bitStampaPrzIvati As Boolean)


        ' The heading is resolved before the demo check, so in the demo version it is replaced by
        ' placeholder text.
        Dim strDatiAzienda As String = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocFattura)
        Dim decContante As Decimal
        Dim decResto As Decimal
        Dim strDataDoc As String
        Dim strTotIvato As String
        Dim strDenominazione As String

        ' Only the company name is kept from this loop; if several rows are returned, the last one
        ' wins.
        Dim tblAzienda As DataSet = DSAziendaCorrente()
        For n As Integer = 0 To tblAzienda.Tables(0).Rows.Count - 1
            strDenominazione = Trim(tblAzienda.Tables(0).Rows(n).Item("Denominazione"))

            If _tipologiaPathLogo() = "Locale" Then
                RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                If Convert.ToString(tblAzienda.Tables(0).Rows(n).Item("PathFileLogo")).Trim IsNot Nothing Then
                    Convert.ToString(tblAzienda.Tables(0).Rows(n).Item("PathFileLogo")).Trim()
                End If
            End If
        Next

        ' 15/10/2019 aggiunta gestione del diverso intestazione se DEMO
        If verDemoLimitIns = True Then
            ' In the demo version the company name and data are replaced with placeholder text, as
            ' in the quote.
            strDenominazione = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & vbNewLine & "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
        End If

        Dim reportParameters As New List(Of ReportParameter)

        Dim tblDatiDoc As DataSet = DSTabDocumenti(intIDDocFattura)
        ' Values are assigned directly from each row, so the last row wins. With no rows the date
        ' and total stay Nothing, and cash and change stay 0.
        For n As Integer = 0 To tblDatiDoc.Tables(0).Rows.Count - 1
            decContante = tblDatiDoc.Tables(0).Rows(n).Item("Contante")
            decResto = tblDatiDoc.Tables(0).Rows(n).Item("Resto")
            strDataDoc = tblDatiDoc.Tables(0).Rows(n).Item("DataDocumento")
            strTotIvato = tblDatiDoc.Tables(0).Rows(n).Item("TotaleIvato")
        Next


        ' Trim turns a missing date into an empty string before it is passed as a parameter.
        reportParameters.Add(New ReportParameter("par_DataDoc", Trim(strDataDoc)))
        reportParameters.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        reportParameters.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))
        reportParameters.Add(New ReportParameter("par_Denominazione", strDenominazione))
        reportParameters.Add(New ReportParameter("par_DatiAzienda", strDatiAzienda))
        ' The two Decimal amounts are converted implicitly to the strings the parameter
        ' constructor takes, using the current culture's decimal separator.
        reportParameters.Add(New ReportParameter("par_Contante", decContante))
        reportParameters.Add(New ReportParameter("par_Resto", decResto))
        reportParameters.Add(New ReportParameter("par_TotIvato", strTotIvato))

        ' Receipt parameters are added only once, after the loop, so a receipt never gets
        ' duplicate names even if several rows are returned.
        Return reportParameters
    End Function

End Module
