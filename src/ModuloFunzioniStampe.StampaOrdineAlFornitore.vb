Imports Microsoft.Reporting.WinForms

Partial Module ModuloFunzioniStampe

    ''' <summary>
    ''' Builds the parameter list for an order's print report, gathering everything from the order
    ''' id: VAT summaries, instalments, withholding base, company and recipient text, logo path and
    ''' one block of document fields per row of DSTabDocumenti. The return type is not declared, so
    ''' callers receive the List(Of ReportParameter) typed as Object. The caller's strMOdelloReport
    ''' only selects the Modello4 extras; par_ModelloStampa comes from _ModelloReport instead.
    ''' </summary>
    Public Function Parametri_StampaOrdineAlFornitore(ByVal intIDOrdineAlForn As Integer, ByVal bitStampaPrzIvati As Boolean, strMOdelloReport As String)

        Dim strLogoAziendale As String, strPathLogoAzienda As String, _
            strDatiAzienda As String, _
            strPathLogoGestionale As String, _
            strTipoAzienda As String, _
            strDestinatario As String, _
            strDestinazione As String, _
            strPathLogoPiePagina As String, _
            strPathIBan As String

        Dim strPathDocumentoTesto As String
        ' One row per VAT code on the order. The loop below turns its columns into four multi-line
        ' strings whose lines correspond, so the report can show them as aligned columns.
        Dim drcSommaIVA As DataSet = SQL_DSSommaAliquotaIVA(intIDOrdineAlForn)

        Dim strSommaTotDoc As String, sngSommaTotDoc As Decimal, _
            strSommaIva As String, sngSommaIva As Decimal, _
            strIVA As String, sngAliqIVA As Decimal, _
            strDescrIva As String, _
            strDescrIva2 As String, _
            strFormatoValuta As String, _
            strScadenza As String, _
            strScadenze As String, _
            strScadenze2 As String, _
            strNoteDocumento As String, _
            strNoteGeneriche As String, _
            intCount As Integer, sngImportoRata As Single, _
            drcScadenze As DataSet, _
            sngImponibile As Decimal, sngImponibileRitAcconto As Decimal, _
            drcAziendaCorrente As DataSet, _
            strDenominazione As String

        ' Each pass appends one CRLF-terminated line to every summary string. With rates 22 and
        ' 10, strIVA becomes "22.00" CRLF "10.00" CRLF (separators follow the current culture),
        ' and the taxable and tax strings line up with it.
        For k As Integer = 0 To drcSommaIVA.Tables(0).Rows.Count - 1

            ' The decimals for the totals come from SQL_intNumDecTotDoc, so every summary line
            ' uses the same precision as the printed document totals.
            sngSommaTotDoc = drcSommaIVA.Tables(0).Rows(k)("TotaleImponibile")
            strSommaTotDoc = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strSommaTotDoc) + _
                             String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", sngSommaTotDoc) & vbCrLf

            sngSommaIva = drcSommaIVA.Tables(0).Rows(k)("TotaleImposta")
            strSommaIva = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strSommaIva) + _
                          String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", sngSommaIva) & vbCrLf

            sngAliqIVA = drcSommaIVA.Tables(0).Rows(k)("AliquotaIVA")
            strIVA = String.Format("{0:N}", strIVA) + _
                     String.Format("{0:N}", sngAliqIVA) & vbCrLf

            ' The descriptions are looked up by IDCodiceIva and kept in the same row order as the
            ' amounts, so line n of each string refers to the same VAT code.
            strDescrIva2 = Mod_TabCodiciIva.SQL_RicavaDescrIva(drcSommaIVA.Tables(0).Rows(k)("IDCodiceIva"))
            strDescrIva = strDescrIva & strDescrIva2 & vbCrLf

        Next k

        ' With no VAT rows the loop never assigns these strings, so they get a zero default and
        ' the report parameters below always receive a value.
        If strSommaTotDoc = Nothing Then strSommaTotDoc = String.Format("{0:N3}", "0")

        If strSommaIva = Nothing Then strSommaIva = String.Format("{0:N3}", "0")
        If strIVA = Nothing Then strIVA = String.Format("{0:N}", "0")

        ' '''Scadenze
        strFormatoValuta = RicavaFormattazioneNumeri(2, _TipoValuta)
        ' Instalments for this document, with DataScadenzaRata passed as the second argument. The
        ' filter is plain SQL text with the id concatenated into it.
        drcScadenze = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDOrdineAlForn & "'", "DataScadenzaRata")
        ' Instalment numbers printed on the lines start at 1, independent of the zero-based row
        ' index.
        intCount = 1
        For k As Integer = 0 To drcScadenze.Tables(0).Rows.Count - 1

            strScadenza = drcScadenze.Tables(0).Rows(k)("DataScadenzaRata")
            sngImportoRata = drcScadenze.Tables(0).Rows(k)("ImportoRata")

            ' The first four instalments go to strScadenze and the rest to strScadenze2. With six
            ' instalments, "Scad. 1" to "Scad. 4" land in the first string and "Scad. 5" and
            ' "Scad. 6" in the second, each line holding the date, six spaces and the amount in
            ' the currency format.
            If intCount <= 4 Then
                strScadenze = strScadenze & "Scad. " & intCount & ": " & strScadenza & Space(6) & _
                           Format(sngImportoRata, strFormatoValuta) & vbCrLf
            Else
                strScadenze2 = strScadenze2 & "Scad. " & intCount & ": " & strScadenza & Space(6) & _
                           Format(sngImportoRata, strFormatoValuta) & vbCrLf
            End If

            intCount = intCount + 1
        Next k

        ''''''RITENUTA D'ACCONTO
        drcScadenze = DSTabDocumenti_Dettaglio(intIDOrdineAlForn, False)

        ' Sums the taxable amount of the detail lines flagged for withholding. For lines of 100
        ' (flagged), 50 (not flagged) and 30 (flagged), sngImponibileRitAcconto ends at 130. That
        ' sum feeds the withholding message built in the document loop.
        For k As Integer = 0 To drcScadenze.Tables(0).Rows.Count - 1

            sngImponibile = drcScadenze.Tables(0).Rows(k)("TotaleImponibile")

            ' A null flag is written back into the row as False, so the Boolean comparison below
            ' always sees a value. This changes the in-memory DataSet, not the database.
            If IsDBNull(drcScadenze.Tables(0).Rows(k)("CalcRitAcconto")) = True Then
                drcScadenze.Tables(0).Rows(k)("CalcRitAcconto") = False
            End If

            If drcScadenze.Tables(0).Rows(k)("CalcRitAcconto") = True Then
                sngImponibileRitAcconto = sngImponibileRitAcconto + sngImponibile
            End If

        Next k

        ''''''RITENUTA D'ACCONTO

        strDatiAzienda = RecuperaDatiAzienda(intIDAziendaCorrente, intIDOrdineAlForn)
        strDestinatario = RecuperaDestinatario(intIDOrdineAlForn)
        strDestinazione = RecuperaDestinazione(intIDOrdineAlForn)

        drcAziendaCorrente = DSAziendaCorrente()

        ' If there is more than one company row, the last row's name and logo path win. A
        ' _tipologiaPathLogo other than "Locale" or "NoCopia" leaves the logo path unassigned.
        For i As Integer = 0 To drcAziendaCorrente.Tables(0).Rows.Count - 1
            strDenominazione = Trim(drcAziendaCorrente.Tables(0).Rows(i)("Denominazione"))

            If _tipologiaPathLogo = "Locale" Then

                ' "Locale" takes the logo path from RecuperPathLogo, while "NoCopia" uses the
                ' PathFileLogo column of the company row.
                strPathLogoAzienda = RecuperPathLogo()

            ElseIf _tipologiaPathLogo = "NoCopia" Then

                If Convert.ToString(drcAziendaCorrente.Tables(0).Rows(i)("PathFileLogo")).Trim Is Nothing Then
                    strPathLogoAzienda = ""
                Else
                    strPathLogoAzienda = Convert.ToString(drcAziendaCorrente.Tables(0).Rows(i)("PathFileLogo")).Trim
                End If
            End If

        Next i

        ' Demo builds replace the company identity and notes with placeholder text. The notes are
        ' overwritten again inside the document loop because that loop reloads them from each row.
        If verDemoLimitIns = True Then
            strDenominazione = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & vbCrLf & _
                             "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            strPathDocumentoTesto = "AZIENDA DI PROVA - versione di valutazione"
        End If

        ' Empty defaults so later string use does not meet Nothing.
        If strScadenze = Nothing Then
            strScadenze = ""
        End If

        If strNoteDocumento = Nothing Then
            strNoteDocumento = ""
        End If

        ' Parameter names must match the parameters declared in the report definition.
        Dim parList As New List(Of ReportParameter)() ' creo una nuova lista di parametri

        Dim strIntestazione As String = _IntestStampeOrdiniAcq()
        parList.Add(New ReportParameter("par_NomeDocumento", Trim(strIntestazione)))

        Dim strModelloStampa As String = Trim(_ModelloReport)
        parList.Add(New ReportParameter("par_ModelloStampa", strModelloStampa))

        parList.Add(New ReportParameter("par_PathFileLogo", strPathLogoAzienda))

        ' Decimal counts for prices and for document totals are passed through, so the report
        ' formats its own fields with the same precision as the summary strings.
        parList.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        parList.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))

        parList.Add(New ReportParameter("par_Denominazione", Trim(strDenominazione)))


        parList.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        parList.Add(New ReportParameter("par_Destinatario", Trim(strDestinatario)))
        parList.Add(New ReportParameter("par_Destinazione", Trim(strDestinazione)))

        parList.Add(New ReportParameter("par_SommaImponibile", strSommaTotDoc))
        parList.Add(New ReportParameter("par_SommaImposta", strSommaIva))
        parList.Add(New ReportParameter("par_iva", strIVA))
        parList.Add(New ReportParameter("par_DescrizioneIVA", strDescrIva))

        ' Tells the report whether prices are printed with VAT included.
        parList.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))

        Dim drc_Documenti As DataSet = DSTabDocumenti(intIDOrdineAlForn)

        ' Each document row adds its own full set of per-document parameters to the same list.
        For k As Integer = 0 To drc_Documenti.Tables(0).Rows.Count - 1

            ' The footer logo and IBAN are added only when the caller asks for "Modello4" and
            ' _StampaOrdiniMod4 is set; other layouts never receive these two parameters.
            If strMOdelloReport = "Modello4" And _StampaOrdiniMod4 = True Then
                strPathLogoPiePagina = Trim(_pathFileLogoPiePagina)
                parList.Add(New ReportParameter("par_PathLogoPiePagina", strPathLogoPiePagina))

                parList.Add(New ReportParameter("par_IBAN", strIBAN_Azienda))
            End If

            Dim strModalitàPagamento As String, strDescrizioneSpesa As String
            Dim strPrezzoSpesa As String, strAliqIVASpesa As String
            Dim intIDDestinazione As Integer, strSconto As String
            Dim sngPercRitAcconto As Single, strMsgRitAcconto As String, sngPercSuImponRitAcc As Single
            Dim strRitAcconto As String, strNettoAPagare As String
            Dim strDataDoc As String, strNumDocumento As String
            Dim strImponibile As String, strTotIVA As String, strTotIvato As String
            Dim strCausaleTrasporto As String, strSpedizioneMezzo As String, strVettore As String
            Dim strPorto As String, strColliAspetto As String, strPeso As String, strColliNum As String
            Dim strDataTrasporto As String, strOraTrasporto As String

            ' Nullable text columns become empty strings, so the report receives text rather than
            ' DBNull.
            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("ModalitàPagamento")) = True Then
                strModalitàPagamento = ""
            Else
                strModalitàPagamento = Trim(drc_Documenti.Tables(0).Rows(k)("ModalitàPagamento"))
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("DescrizioneSpesa")) = True Then
                strDescrizioneSpesa = ""
            Else
                strDescrizioneSpesa = Trim(drc_Documenti.Tables(0).Rows(k)("DescrizioneSpesa"))
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("PrezzoSpesa")) = True Then
                strPrezzoSpesa = ""
            Else
                strPrezzoSpesa = Trim(drc_Documenti.Tables(0).Rows(k)("PrezzoSpesa"))
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("AliqIVASpesa")) = True Then
                strAliqIVASpesa = ""
            Else
                strAliqIVASpesa = Trim(drc_Documenti.Tables(0).Rows(k)("AliqIVASpesa"))
            End If

            ' When IDDestinazione is null, intIDDestinazione keeps its previous value (0 on the
            ' first row).
            If Not IsDBNull(drc_Documenti.Tables(0).Rows(k)("IDDestinazione")) Then
                intIDDestinazione = drc_Documenti.Tables(0).Rows(k)("IDDestinazione")
            End If

            ' A null discount prints as "0" with no percent sign; otherwise the sign is appended,
            ' so 10 becomes "10%".
            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("Sconto")) Then
                strSconto = "0"
            Else
                strSconto = drc_Documenti.Tables(0).Rows(k)("Sconto") & "%"
            End If

            ''''''Verifca se Ritenuta d'acconto è impostata
            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("percSuImponRitAcc")) = True Then
                sngPercSuImponRitAcc = 100
            Else
                sngPercSuImponRitAcc = drc_Documenti.Tables(0).Rows(k)("percSuImponRitAcc")
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("percRitAcconto")) = True Then
                sngPercRitAcconto = 0
            Else
                sngPercRitAcconto = drc_Documenti.Tables(0).Rows(k)("percRitAcconto")
            End If

            ' With a rate of 0 the label is just "Rit.Acconto ". Otherwise it spells out the rate,
            ' the base share and the flagged taxable sum: rate 20, share 100 and sum 130 give
            ' "Rit.Acconto (20%)", a line break, then "sul 100 % di 130.00" in the current
            ' culture's number format.
            If sngPercRitAcconto = 0 Then
                strMsgRitAcconto = "Rit.Acconto "
            Else
                Dim strImpSuRitAcc As String
                strImpSuRitAcc = String.Format("{0:N}", sngImponibileRitAcconto)
                strMsgRitAcconto = "Rit.Acconto (" & sngPercRitAcconto & "%)" & vbCrLf & _
                                   "sul " & sngPercSuImponRitAcc & " % di " & strImpSuRitAcc
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("RitAcconto")) = True Then
                strRitAcconto = ""
            Else
                strRitAcconto = drc_Documenti.Tables(0).Rows(k)("RitAcconto")

            End If

            ' A null net amount, notes or document date is passed on as Nothing rather than an
            ' empty string.
            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("NettoAPagare")) = True Then
                strNettoAPagare = Nothing
            Else
                strNettoAPagare = drc_Documenti.Tables(0).Rows(k)("NettoAPagare")

            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("NoteGeneriche")) = True Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = drc_Documenti.Tables(0).Rows(k)("NoteGeneriche")
            End If

            ' The footer notes travel in strPathDocumentoTesto, which is then sent as
            ' par_NotePieDiPagina.
            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("NotePieDiPagina")) = True Then
                strPathDocumentoTesto = Nothing
            Else
                strPathDocumentoTesto = drc_Documenti.Tables(0).Rows(k)("NotePieDiPagina")
            End If

            If IsDBNull(drc_Documenti.Tables(0).Rows(k)("DataDocumento")) = True Then
                strDataDoc = Nothing
            Else
                strDataDoc = drc_Documenti.Tables(0).Rows(k)("DataDocumento")
            End If

            ' Number and totals are converted without a DBNull check, so they must hold values for
            ' every document row. The transport columns go through Convert.ToString.
            strNumDocumento = drc_Documenti.Tables(0).Rows(k)("Numerazione")
            strImponibile = drc_Documenti.Tables(0).Rows(k)("TotaleImponibile")
            strTotIVA = drc_Documenti.Tables(0).Rows(k)("TotaleIVA")
            strTotIvato = drc_Documenti.Tables(0).Rows(k)("TotaleIvato")
            strCausaleTrasporto = Convert.ToString(drc_Documenti.Tables(0).Rows(k)("CausaleTrasporto"))
            strSpedizioneMezzo = Convert.ToString(drc_Documenti.Tables(0).Rows(k)("SpedizioneMezzo"))
            strVettore = Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Vettore"))
            strPorto = Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Porto"))
            strColliAspetto = Convert.ToString(drc_Documenti.Tables(0).Rows(k)("ColliAspetto"))
            strPeso = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Peso")))
            strColliNum = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("ColliNum")))
            ' The transport date and time are kept only when present; a null leaves the value from
            ' the previous row.
            If Not IsDBNull(drc_Documenti.Tables(0).Rows(k)("DataTrasporto")) Then
                strDataTrasporto = drc_Documenti.Tables(0).Rows(k)("DataTrasporto")
            End If
            If Not IsDBNull(drc_Documenti.Tables(0).Rows(k)("OraTrasporto")) Then
                strOraTrasporto = drc_Documenti.Tables(0).Rows(k)("OraTrasporto")
            End If

            parList.Add(New ReportParameter("par_DataDoc", Trim(strDataDoc)))
            parList.Add(New ReportParameter("par_NumDocumento", Trim(strNumDocumento)))
            parList.Add(New ReportParameter("valTotImponibile", strImponibile))
            parList.Add(New ReportParameter("valTotIVA", strTotIVA))
            parList.Add(New ReportParameter("valTotIvato", strTotIvato))

            parList.Add(New ReportParameter("par_ModalitàPagamento", strModalitàPagamento))

            parList.Add(New ReportParameter("par_DescrizioneSpesa", strDescrizioneSpesa))
            parList.Add(New ReportParameter("par_PrezzoSpesa", strPrezzoSpesa))
            parList.Add(New ReportParameter("par_AliqIvaSpesa", strAliqIVASpesa))

            parList.Add(New ReportParameter("par_Sconto", strSconto))

            ' The rate is converted with the current culture, so 20.5 may appear as "20,5".
            parList.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(sngPercRitAcconto)))
            parList.Add(New ReportParameter("par_RitAcconto", strRitAcconto))

            parList.Add(New ReportParameter("par_NettoAPagare", strNettoAPagare))

            parList.Add(New ReportParameter("par_MsgRitAcconto", strMsgRitAcconto))

            ' This override runs after the notes are read from the row; otherwise in demo builds
            ' the row's real notes would reach the report.
            If verDemoLimitIns = True Then
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strPathDocumentoTesto = "AZIENDA DI PROVA - versione di valutazione"
            End If

            parList.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            parList.Add(New ReportParameter("par_NotePieDiPagina", strPathDocumentoTesto))

            ' Vehicle data of the order; each value is trimmed before it becomes a report
            ' parameter.
            Dim strMarca As String = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Marca")))
            Dim strModelloAuto As String = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("ModelloAutomezzo")))
            Dim strTarga As String = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Targa")))
            Dim strTelaio As String = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("Telaio")))
            Dim strKmPercorsi As String = Trim(Convert.ToString(drc_Documenti.Tables(0).Rows(k)("KmPercorsi")))

            parList.Add(New ReportParameter("par_Marca", strMarca))
            parList.Add(New ReportParameter("par_ModelloVeicolo", strModelloAuto))
            parList.Add(New ReportParameter("par_Targa", strTarga))
            parList.Add(New ReportParameter("par_Telaio", strTelaio))
            parList.Add(New ReportParameter("par_KmPercorsi", strKmPercorsi))
        Next k

        ' The caller applies this list to the report, whose defined parameter names must cover
        ' every name added above.
        Return parList

    End Function


End Module
