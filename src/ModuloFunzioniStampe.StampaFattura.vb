Partial Module ModuloFunzioniStampe

    ''' <summary>
    ''' Collects every report parameter for one invoice, reading VAT totals, instalments,
    ''' withholding-tax rows, company data and the document header. Each value is added as a
    ''' ReportParameter to one list. The function has no As clause, so it returns Object and callers
    ''' must treat the result as the list. strMOdelloReport is only compared with "Modello4".
    ''' bitStampaPagamentiAggiornati picks which payment table is read and which payment method is
    ''' printed.
    ''' </summary>
    Public Function Parametri_StampaFattura(intIDDocFattura As Integer, strTipoFattura As String, bitStampaPrzIvati As Boolean, intDataProdLottoUgualeDataDoc As Integer, strMOdelloReport As String, bitStampaPagamentiAggiornati As Boolean)

        Dim strPathFileLogo As String
        Dim strPathFileLogoPiePagina As String

        Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

        Dim dsAliquoteFattura As DataSet
        ' One row per VAT code used in the document, carrying TotaleImponibile, TotaleImposta,
        ' AliquotaIVA and IDCodiceIva; later the same variable is reused for the instalment rows.
        dsAliquoteFattura = ModSQL_AggDocumenti.SQL_DSSommaAliquotaIVA(intIDDocFattura)

        Dim strSommaTotImponib As String
        Dim strSommaTotImposta As String
        Dim strSommaTotIva As String
        Dim strDescrizioneIVA As String
        Dim intPrimoGiroPagamenti As Integer

        Dim strScadenzario As String
        Dim strScadenzario2 As String
        Dim strModalitàPagamento As String

        Dim decTotImponib As Decimal
        Dim decTotImpost As Decimal
        Dim decTotIva As Decimal

        Dim strFormattazNum As String

        Dim sngTotaleImponibRitAcc As Decimal
        Dim sngImponibRitAcc As Decimal
        Dim dsTabDocumenti_Dettaglio As DataSet
        Dim strDenominazione As String
        Dim strDatiAzienda As String
        Dim strDestinatario As String
        Dim strDestinazione As String
        Dim dsStampa As DataSet


        ' Builds four multi-line strings in step, one line per VAT row, so the report can show
        ' them as aligned columns. For example, rates 22 and 10 give strSommaTotIva "22.00" and
        ' "10.00" on separate lines, and the same two lines appear in each of the other strings.
        For i As Integer = 0 To dsAliquoteFattura.Tables(0).Rows.Count - 1
            decTotImponib = dsAliquoteFattura.Tables(0).Rows(i)("TotaleImponibile")
            ' The accumulated text is a String, which ignores the numeric format and passes
            ' through unchanged, so each pass appends one line formatted with the configured
            ' total-document decimals.
            strSommaTotImponib = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strSommaTotImponib) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", decTotImponib) & vbNewLine
            decTotImpost = dsAliquoteFattura.Tables(0).Rows(i)("TotaleImposta")
            strSommaTotImposta = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strSommaTotImposta) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", decTotImpost) & vbNewLine
            decTotIva = dsAliquoteFattura.Tables(0).Rows(i)("AliquotaIVA")
            ' {0:N} with no precision uses the culture's default number of decimals, usually two.
            strSommaTotIva = String.Format("{0:N}", strSommaTotIva) & String.Format("{0:N}", decTotIva) & vbNewLine

            ' The description is looked up once per VAT row by its IDCodiceIva, so the line order
            ' matches the amount columns above.
            strDescrizioneIVA = strDescrizioneIVA & Mod_TabCodiciIva.SQL_RicavaDescrIva(CInt(dsAliquoteFattura.Tables(0).Rows(i)("IDCodiceIva"))) & vbNewLine

        Next

        ' With no VAT rows the strings are still Nothing. The format is applied to the text "0",
        ' so each parameter becomes the plain text 0 instead of a null.
        If strSommaTotImponib = Nothing Then strSommaTotImponib = String.Format("{0:N3}", "0")
        If strSommaTotImposta = Nothing Then strSommaTotImposta = String.Format("{0:N3}", "0")
        If strSommaTotIva = Nothing Then strSommaTotIva = String.Format("{0:N}", "0")

        ' Updated instalments come from the payments table sorted by DataScadenzaRata. Otherwise
        ' they come from the snapshot saved when the document was first registered, which also
        ' holds the payment method.
        If bitStampaPagamentiAggiornati = True Then
            dsAliquoteFattura = ModSQL_TabPagamenti.SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocFattura & "'", "DataScadenzaRata")
        Else
            dsAliquoteFattura = VariabiliGlobali.cl._DataSet("SELECT * FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento = '" & intIDDocFattura & "'", "TabPagamentiPrimaRegistrazione")
        End If

        ' Counter of instalments, starting at 1 so the non-FACC labels read "Scad. 1", "Scad. 2"
        ' and so on, and the column split below can test it.
        intPrimoGiroPagamenti = 1

        'formattazione numeri
        strFormattazNum = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, Mod_CreaFileConfig._TipoValuta)

        Dim strDataRata As String
        Dim sngImportoRata As Decimal

        For i As Integer = 0 To dsAliquoteFattura.Tables(0).Rows.Count - 1

            strDataRata = dsAliquoteFattura.Tables(0).Rows(i)("DataScadenzaRata")
            sngImportoRata = dsAliquoteFattura.Tables(0).Rows(i)("ImportoRata")
            ' Only the first-registration table provides ModalitàPagamento here; after the loop
            ' the variable holds the last row's value, which is printed when updated payments are
            ' not requested.
            If bitStampaPagamentiAggiornati = False Then
                strModalitàPagamento = dsAliquoteFattura.Tables(0).Rows(i)("ModalitàPagamento").ToString()
            End If

            If strTipoFattura = "FACC" Then
                If intPrimoGiroPagamenti <= 3 Then
                    strScadenzario = strScadenzario & "-" & strDataRata & Space(6) & Format((sngImportoRata), strFormattazNum) & vbNewLine
                Else
                    strScadenzario2 = strScadenzario2 & "-" & strDataRata & Space(6) & Format((sngImportoRata), strFormattazNum) & vbNewLine
                End If
            Else
                If intPrimoGiroPagamenti <= 4 Then
                    strScadenzario = strScadenzario & "Scad. " & intPrimoGiroPagamenti & ": " & strDataRata & Space(6) & Format((sngImportoRata), strFormattazNum) & vbNewLine
                Else
                    strScadenzario2 = strScadenzario2 & "Scad. " & intPrimoGiroPagamenti & ": " & strDataRata & Space(6) & Format((sngImportoRata), strFormattazNum) & vbNewLine
                End If
            End If

            intPrimoGiroPagamenti = intPrimoGiroPagamenti + 1
        Next

        ' The heading is added after the loop, so it appears once above the first FACC instalment
        ' and never in the second column.
        If strTipoFattura = "FACC" Then
            strScadenzario = "Scadenze : " & vbNewLine & strScadenzario
        End If

        'Leggo i dati dal dataset TipoDocumento Dettaglio per applicare il Rit. Acconto ai documenti stampati con questo modello
        dsTabDocumenti_Dettaglio = Mod_FunzioniSQL.DSTabDocumenti_Dettaglio(intIDDocFattura, False)

        ' Sums the taxable amount of the detail rows marked for withholding tax, giving the base
        ' shown in the withholding message. Rows of 100 and 50 flagged and 30 not flagged give
        ' 150.
        For i As Integer = 0 To dsTabDocumenti_Dettaglio.Tables(0).Rows.Count - 1
            sngImponibRitAcc = dsTabDocumenti_Dettaglio.Tables(0).Rows(i)("TotaleImponibile")


            ' A null flag is set to False in the in-memory row, so the comparison that follows
            ' never meets DBNull.
            If dsTabDocumenti_Dettaglio.Tables(0).Rows(i)("CalcRitAcconto") Is DBNull.Value Then dsTabDocumenti_Dettaglio.Tables(0).Rows(i)("CalcRitAcconto") = False

            If dsTabDocumenti_Dettaglio.Tables(0).Rows(i)("CalcRitAcconto") = True Then
                sngTotaleImponibRitAcc = sngTotaleImponibRitAcc + sngImponibRitAcc
            End If
        Next

        'leggo i dati nella tabella Azienda per inserire la path del logo azienda


        strDatiAzienda = RecuperaDatiAzienda(VariabiliGlobali.intIDAziendaCorrente, intIDDocFattura) 'Visto che carica solo una riga dovrebbe prendere l'unica riga presente senza dipendere dal valore di VariabiliGlobali.intIDAziendaCorrente(lo sovrascrive ad ogni cambio di azienda)

        ' Recipient and destination texts come from helpers keyed on the document id; they are
        ' trimmed when passed to the report.
        strDestinatario = RecuperaDestinatario(intIDDocFattura)
        strDestinazione = RecuperaDestinazione(intIDDocFattura)

        dsStampa = ModSQL_TabAZIENDA.DSAziendaCorrente

        ' If the company dataset has several rows, the name and logo path of the last row are
        ' kept.
        For i As Integer = 0 To dsStampa.Tables(0).Rows.Count - 1

            strDenominazione = Trim(dsStampa.Tables(0).Rows(i)("Denominazione"))

            ' "Locale" takes the logo path from RecuperPathLogo and "NoCopia" takes the stored
            ' PathFileLogo column. Any other setting leaves strPathFileLogo as Nothing, so
            ' par_PathFileLogo gets no value.
            If Mod_CreaFileConfig._tipologiaPathLogo = "Locale" Then
                strPathFileLogo = RecuperPathLogo()
            ElseIf Mod_CreaFileConfig._tipologiaPathLogo = "NoCopia" Then
                If Convert.ToString(dsStampa.Tables(0).Rows(i)("PathFileLogo")).Trim() Is Nothing Then
                    strPathFileLogo = ""
                Else
                    strPathFileLogo = Convert.ToString(dsStampa.Tables(0).Rows(i)("PathFileLogo")).Trim()
                End If

            End If
        Next

        Dim strNoteGeneriche As String

        'Questo controllo serve per le versioni DEMO
        If verDemoLimitIns = True Then
            strDenominazione = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione"
            strDatiAzienda = "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
        End If


        ' Turns a missing instalment list into empty text. The configuration check below can still
        ' set both instalment parameters back to Nothing to hide them.
        If strScadenzario = Nothing Then strScadenzario = ""

        If Not Mod_CreaFileConfigStampe._StampaRatePagamentiInFattura() Then
            strScadenzario = Nothing
            strScadenzario2 = Nothing
        End If


        Dim strModelloStampa As String
        Dim dsTabDocumenti As DataSet
        Dim strNumDocumento As String
        Dim strNotePieDiPagina As String
        Dim strDataDoc As String
        Dim intTipoDoc As Integer
        Dim strMarca As String
        Dim strModello As String
        Dim strTarga As String
        Dim strTelaio As String
        Dim strKmpercorsi As String
        Dim strTotImponib As String
        Dim strTotIva As String
        Dim strTotIvato As String
        Dim strCausaleTrasp As String
        Dim strSpeditoMezzo As String
        Dim strVettore As String
        Dim strPorto As String
        Dim strColliAspetto As String
        Dim strPeso As String
        Dim strColliNum As String
        Dim strDataTrasp As String
        Dim strOraTrasp As String
        Dim strAcconto As String
        Dim strCodAgente As String
        Dim strIDAgente As Integer
        Dim bitRitAcconto As Boolean
        Dim strModPagDocumento As String
        Dim strDescrizioneSpesa As String
        Dim strprezzoSpesa As String
        Dim stralicIvaSpesa As String
        Dim strSconto As String
        Dim strMsgRitAcc As String
        Dim strRitAcconto As String
        Dim strNettoAPagare As String

        ' The report model name for par_ModelloStampa comes from the print configuration, not from
        ' the strMOdelloReport argument.
        strModelloStampa = Trim(Mod_CreaFileConfigStampe._ModelloReport)

        'verifica modello stampa da parametri

        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ModelloStampa", strModelloStampa))
        ' ReportParameter values are strings. Integer and Boolean arguments, as in the following
        ' lines and par_PrzIvati, are passed as their text, so a Boolean arrives as "True" or
        ' "False".
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DataProdUgualedataDoc", Convert.ToString(intDataProdLottoUgualeDataDoc)))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PathFileLogo", strPathFileLogo))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("int_NumDecPrz", ModSQL_TabParametri.SQL_intNumDecPrz))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("int_NumDecTotDoc", ModSQL_TabParametri.SQL_intNumDecTotDoc))
        ' VB's Trim turns Nothing into empty text, so these trimmed parameters reach the report as
        ' "" rather than null.
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Denominazione", Trim(strDenominazione)))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Destinatario", Trim(strDestinatario)))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Destinazione", Trim(strDestinazione)))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_SommaImponibile", strSommaTotImponib))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_SommaImposta", strSommaTotImposta))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_iva", strSommaTotIva))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DescrizioneIVA", strDescrizioneIVA))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Scadenze", strScadenzario))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Scadenze2", strScadenzario2))
        reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PrzIvati", bitStampaPrzIvati))


        ' The header query is keyed on the document id, and the loop adds the whole header-based
        ' parameter set once for each row it returns.
        dsTabDocumenti = Mod_FunzioniSQL.DSTabDocumenti(intIDDocFattura)

        For i As Integer = 0 To dsTabDocumenti.Tables(0).Rows.Count - 1

            intTipoDoc = dsTabDocumenti.Tables(0).Rows(i)("TipoDocumento")

            'se la fattura è immediata........
            If intTipoDoc = 2 And strTipoFattura = "FIMM" Then
                Dim v_par_NomeDocumento3 As String = "Fattura Immediata"
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeDocumento", v_par_NomeDocumento3))
            ElseIf intTipoDoc = 2 And strTipoFattura = "FACC" Then
            ElseIf intTipoDoc = 2 And strTipoFattura = "FNDA" Then
                Dim v_par_NomeDocumento4 As String = "Fattura Nota d'Addebito"
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeDocumento", v_par_NomeDocumento4))
            ElseIf intTipoDoc = 7 Then
                Dim v_par_NomeDocumento As String = "Fattura Proforma"
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeDocumento", v_par_NomeDocumento))
            ElseIf intTipoDoc = 9 Then
                Dim v_par_NomeDocumento6 As String = Mod_CreaFileConfigStampe._IntestStampeRicFiscale
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeDocumento", v_par_NomeDocumento6))
            Else
                Dim v_par_NomeDocumento8 As String = cl.sqlScalar_str("SELECT Descrizione FROM TipoDocumento WHERE IDTipoDocumento = '" & intTipoDoc & "'")
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeDocumento", v_par_NomeDocumento8))
            End If


            'se settato il modello 4 mette logo e IBAN come pie di pagina
            If strMOdelloReport = "Modello4" And intTipoDoc = 2 Then

                'verifica modello stampa da parametri
                strPathFileLogoPiePagina = Trim(Mod_CreaFileConfig._pathFileLogoPiePagina)
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PathLogoPiePagina", strPathFileLogoPiePagina))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_IBAN", strIBAN_Azienda))

            End If


            ' The IvaSospesa column drives par_visNotaIvaDifferita; null counts as False.
            If dsTabDocumenti.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                bitRitAcconto = False
            Else
                bitRitAcconto = CBool(dsTabDocumenti.Tables(0).Rows(i)("IvaSospesa"))
            End If

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_visNotaIvaDifferita", bitRitAcconto))


            If dsTabDocumenti.Tables(0).Rows(i)("ModalitàPagamento") Is DBNull.Value Then
                strModPagDocumento = ""
            Else
                strModPagDocumento = Trim(dsTabDocumenti.Tables(0).Rows(i)("ModalitàPagamento"))
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("DescrizioneSpesa") Is DBNull.Value Then
                strDescrizioneSpesa = ""
            Else
                strDescrizioneSpesa = Trim(dsTabDocumenti.Tables(0).Rows(i)("DescrizioneSpesa"))
            End If
            If dsTabDocumenti.Tables(0).Rows(i)("PrezzoSpesa") Is DBNull.Value Then
                strprezzoSpesa = ""
            Else
                strprezzoSpesa = Trim(dsTabDocumenti.Tables(0).Rows(i)("PrezzoSpesa"))
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("AliqIVASpesa") Is DBNull.Value Then
                stralicIvaSpesa = ""
            Else
                stralicIvaSpesa = Trim(dsTabDocumenti.Tables(0).Rows(i)("AliqIVASpesa"))
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("IDDestinazione") IsNot DBNull.Value Then
                Dim intIDDestinazione As Integer = dsTabDocumenti.Tables(0).Rows(i)("IDDestinazione")
            End If


            ' A null discount prints as "0"; otherwise the stored value gets a percent sign, so 10
            ' becomes "10%".
            If dsTabDocumenti.Tables(0).Rows(i)("Sconto") Is DBNull.Value Then
                strSconto = "0"
            Else
                strSconto = dsTabDocumenti.Tables(0).Rows(i)("Sconto") & "%"
            End If

            Dim strPercSuImponRitAcc As Single
            ' A missing share of the taxable base defaults to 100 percent and a missing
            ' withholding rate to 0.
            If dsTabDocumenti.Tables(0).Rows(i)("percSuImponRitAcc") Is DBNull.Value Then
                strPercSuImponRitAcc = 100
            Else
                strPercSuImponRitAcc = dsTabDocumenti.Tables(0).Rows(i)("percSuImponRitAcc")
            End If

            Dim strPercRitAcconto As Single
            If dsTabDocumenti.Tables(0).Rows(i)("percRitAcconto") Is DBNull.Value Then
                strPercRitAcconto = 0.0
            Else
                strPercRitAcconto = dsTabDocumenti.Tables(0).Rows(i)("percRitAcconto")
            End If

            ' A zero rate prints only the label. Otherwise the rate, the share and the base summed
            ' earlier are shown: rate 20, share 50 and base 1500 give "Rit.Acconto (20%)" and, on
            ' the next line, "sul 50 % di 1,500.00", with separators depending on the culture.
            If strPercRitAcconto = 0 Then
                strMsgRitAcc = "Rit.Acconto "
            Else
                Dim sngTotaleImponibRitAcc2 As String = String.Format("{0:N}", sngTotaleImponibRitAcc)
                strMsgRitAcc = "Rit.Acconto (" & strPercRitAcconto & "%)" & vbNewLine & "sul " & strPercSuImponRitAcc & " % di " & sngTotaleImponibRitAcc2
            End If


            ' A missing withholding amount becomes empty text, while a missing net amount, general
            ' notes or footer notes become Nothing and reach the report as null values.
            If dsTabDocumenti.Tables(0).Rows(i)("RitAcconto") Is DBNull.Value Then
                strRitAcconto = ""
            Else
                strRitAcconto = dsTabDocumenti.Tables(0).Rows(i)("RitAcconto")
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("NettoAPagare") Is DBNull.Value Then
                strNettoAPagare = Nothing
            Else
                strNettoAPagare = dsTabDocumenti.Tables(0).Rows(i)("NettoAPagare")
            End If


            If dsTabDocumenti.Tables(0).Rows(i)("NoteGeneriche") Is DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = dsTabDocumenti.Tables(0).Rows(i)("NoteGeneriche")
            End If

            'Stampe nota descrittiva esenzioni iva
            If Mod_CreaFileConfig._VisStatoCheckBox("chkEsenz_art15", "") = True Then
                If Mod_CreaFileConfig._VisStatoCampoTesto("Esenz_art15_ValoreID", "") <> "" Then
                    Dim idCodiceIva As Integer = Mod_CreaFileConfig._VisStatoCampoTesto("Esenz_art15_ValoreID", "")
                    Dim strDescrCodIva As String = cl.sqlScalar_str("SELECT Descrizione FROM TabellaCodiciIva WHERE IDCodiceIva ='" & idCodiceIva & "'")
                    Dim decSumImpon As Decimal = cl._sqlScalar_dbl("SELECT SUM(TotaleImponibile) AS SumEsent FROM TabDocumenti_Dettaglio GROUP BY IDDocumento, IDCodiceIva HAVING (IDDocumento = '" & intIDDocFattura & "') AND (IDCodiceIva ='" & idCodiceIva & "')")
                    strNoteGeneriche = strNoteGeneriche & vbNewLine & vbNewLine & strDescrCodIva & " " & Format((decSumImpon), ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta))
                End If
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("NotePieDiPagina") Is DBNull.Value Then
                strNotePieDiPagina = Nothing
            Else
                strNotePieDiPagina = dsTabDocumenti.Tables(0).Rows(i)("NotePieDiPagina")
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("DataDocumento") Is DBNull.Value Then
                strDataDoc = Nothing
            Else
                strDataDoc = dsTabDocumenti.Tables(0).Rows(i)("DataDocumento")
            End If

            strNumDocumento = dsTabDocumenti.Tables(0).Rows(i)("Numerazione")

            'se i seguenti dati sono presenti nel dataset dsTabDocumenti allora mi li stampa.
            strMarca = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Marca")))
            strModello = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("ModelloAutomezzo")))
            strTarga = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Targa")))
            strTelaio = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Telaio")))
            strKmpercorsi = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("KmPercorsi")))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Marca", strMarca))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ModelloVeicolo", strModello))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Targa", strTarga))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Telaio", strTelaio))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_KmPercorsi", strKmpercorsi))

            strTotImponib = dsTabDocumenti.Tables(0).Rows(i)("TotaleImponibile")
            strTotIva = dsTabDocumenti.Tables(0).Rows(i)("TotaleIVA")
            strTotIvato = dsTabDocumenti.Tables(0).Rows(i)("TotaleIvato")
            strCausaleTrasp = Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("CausaleTrasporto"))
            strSpeditoMezzo = Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("SpedizioneMezzo"))
            strVettore = Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Vettore"))
            strPorto = Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Porto"))
            strColliAspetto = Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("ColliAspetto"))
            strPeso = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("Peso")))
            strColliNum = Trim(Convert.ToString(dsTabDocumenti.Tables(0).Rows(i)("ColliNum")))


            ' Missing transport date or time becomes empty text so the transport block prints
            ' blank fields.
            If dsTabDocumenti.Tables(0).Rows(i)("DataTrasporto") Is DBNull.Value Then
                strDataTrasp = ""
            Else
                strDataTrasp = dsTabDocumenti.Tables(0).Rows(i)("DataTrasporto")
            End If

            If dsTabDocumenti.Tables(0).Rows(i)("OraTrasporto") Is DBNull.Value Then
                strOraTrasp = ""
            Else
                strOraTrasp = dsTabDocumenti.Tables(0).Rows(i)("OraTrasporto")
            End If


            'Questo controllo serve per le versioni DEMO
            If verDemoLimitIns = True Then
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strNotePieDiPagina = "AZIENDA DI PROVA - versione di valutazione"
            End If

            'se il primo dato è presente allora effettua il controllo di modo da poter visualizzare correttamente la stampa
            If dsTabDocumenti.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                strAcconto = Nothing
            Else
                strAcconto = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecPrz & "}", dsTabDocumenti.Tables(0).Rows(i)("Acconto"))
                strAcconto = Mod_CreaFileConfig._TipoValuta & " " & strAcconto
            End If

            'inserimento codice agente in fattura al posto della denominazione dell'agente
            If Mod_CreaFileConfigStampe._StampaCodiceAgenteInFattura = True Then


                If dsTabDocumenti.Tables(0).Rows(i)("IDAgente") Is DBNull.Value Then
                    strCodAgente = Nothing
                Else
                    strIDAgente = dsTabDocumenti.Tables(0).Rows(i)("IDAgente")
                    strCodAgente = Trim(cl.sqlScalar_str("SELECT Codice FROM ANAGRAFICA WHERE IDAnagrafica ='" & strIDAgente & "'"))

                End If
            Else
                strCodAgente = Nothing
            End If

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_CodAgente", strCodAgente))


            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Acconto", strAcconto))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("valTotImponibile", strTotImponib))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("valTotIVA", strTotIva))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("valTotIvato", strTotIvato))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DataDoc", Trim(strDataDoc)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NumDocumento", Trim(strNumDocumento)))

            ' Updated payments print the header's payment method. The first-registration path
            ' prints the method taken from the last snapshot instalment row.
            If bitStampaPagamentiAggiornati = False Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ModalitàPagamento", strModalitàPagamento))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ModalitàPagamento", strModPagDocumento))
            End If


            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DescrizioneSpesa", strDescrizioneSpesa))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PrezzoSpesa", strprezzoSpesa))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_AliqIvaSpesa", stralicIvaSpesa))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PercRitAcconto", Convert.ToString(strPercRitAcconto)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_RitAcconto", strRitAcconto))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NettoAPagare", strNettoAPagare))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_MsgRitAcconto", strMsgRitAcc))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Sconto", strSconto))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NotePieDiPagina", strNotePieDiPagina))

            ' Transport fields are added only for FACC invoices; for other kinds the report gets
            ' no such parameters.
            If strTipoFattura = "FACC" Then


                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_CausaleTrasporto", strCausaleTrasp))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_SpedizioneMezzo", strSpeditoMezzo))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Vettore", strVettore))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Porto", strPorto))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ColliAspetto", strColliAspetto))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Peso", strPeso))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ColliNum", strColliNum))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DataTrasporto", strDataTrasp))
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_OraTrasporto", strOraTrasp))
            End If

        Next

        ' The list holds every parameter added above, in insertion order.
        Return reportParameters

    End Function
End Module
