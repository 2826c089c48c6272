Imports ObveVik.Mod_FunzioniSQL
Imports ObveVik.ModSQL_TabPagamenti
Imports ObveVik.ModSQL_TabParametri
Imports ObveVik.ModSQL_AggDocumenti
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms
Imports Zen.Barcode

Partial Module ModuloFunzioniStampe

    ''' <summary>
    ''' Collects every value the printed document layout needs for one document and returns them as
    ''' a List(Of ReportParameter) typed as Object, so callers must cast it back before handing it
    ''' to a ReportViewer. It first turns the per-rate VAT totals into multi-line text columns, then
    ''' the payment instalments into one or two due-date blocks, then sums the taxable amount of
    ''' detail lines flagged for withholding tax. Next it adds company, recipient, destination and
    ''' logo data, with placeholder texts on trial installs. Finally it reads the document header
    ''' rows and appends vehicle, totals, notes and payment values, plus carrier and loading data
    ''' when strTipoFattura is "FACC".
    ''' </summary>
    Function Parametri_StampaFACC_SkTrasporto(intIDDocFattura As Integer,
                                        strTipoFattura As String,
                                        bitStampaPrzIvati As Boolean,
                                        intDataProdLottoUgualeDataDoc As Integer) As Object

        'NOTA  voglio stampare le rate

        '--------CALCOLO PER IL RESTO 
        Dim GiaDescritto As String
        ' One row per VAT rate used by the document, each carrying taxable total, tax total, rate
        ' and its IVA code.
        Dim dtResto = SQL_DSSommaAliquotaIVA(intIDDocFattura)

        Dim SommaImponibileTotale As Decimal
        Dim SommaImponibile As String

        Dim SommaImpostaTotale As Decimal
        Dim SommaImposta As String

        Dim ivaTotale As Decimal
        Dim iva As String

        Dim AliquoteIVA As String
        ' Four parallel strings are built, one line per rate, so the k-th line of each column
        ' belongs to the same rate. With rates 22 and 10 on taxable 100 and 50 at two decimals,
        ' SommaImponibile ends as "100.00", newline, "50.00", newline.
        For rowIva As Integer = 0 To dtResto.Tables(0).Rows.Count - 1

            SommaImponibileTotale = dtResto.Tables(0).Rows(rowIva)("TotaleImponibile")

            ' The running string is passed through String.Format as a string, and .NET ignores
            ' numeric format specifiers on strings, so this only appends the new formatted line to
            ' the existing text.
            SommaImponibile = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", SommaImponibile) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", SommaImponibileTotale) & vbNewLine
            SommaImpostaTotale = dtResto.Tables(0).Rows(rowIva)("TotaleImposta")
            SommaImposta = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", SommaImposta) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", SommaImpostaTotale) & vbNewLine

            ivaTotale = dtResto.Tables(0).Rows(rowIva)("AliquotaIVA")
            ' Uses the culture's default decimal count for the rate, unlike the amounts above,
            ' which follow SQL_intNumDecTotDoc.
            iva = String.Format("{0:N}", iva) & String.Format("{0:N}", ivaTotale) & vbNewLine

            ' The rate description is looked up by IDCodiceIva and stacked line by line like the
            ' numeric columns.
            GiaDescritto = SQL_RicavaDescrIva(dtResto.Tables(0).Rows(rowIva)("IDCodiceIva"))
            AliquoteIVA = AliquoteIVA + GiaDescritto & vbNewLine

        Next

        '-----------questo if mi crea la formattazione in assenza di iva 
        If SommaImponibile = Nothing Then
            ' With no VAT rows these strings are still Nothing; a literal zero text is placed so
            ' the report shows a value instead of an empty cell.
            SommaImponibile = String.Format("{0:N3}", "0")
        End If

        If SommaImposta = Nothing Then
            SommaImposta = String.Format("{0:N3}", "0")
        End If

        If iva = Nothing Then
            iva = String.Format("{0:N}", "0")
        End If
        '----------CALCOLO PER RITORNO

        Dim TxtRata As String = Nothing
        Dim TxtRata2 As String = Nothing
        Dim NumRata As Integer

        ' Reads the instalments of this document only; the ID is an Integer, so the filter clause
        ' is built from a number.
        Dim dtPag As DataSet = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocFattura & "'", "DataScadenzaRata")

        NumRata = 1
        ' Two-decimal format string tied to the currency from _TipoValuta, used for every
        ' instalment amount.
        Dim StrFormat As String = RicavaFormattazioneNumeri(2, _TipoValuta)

        For rowPag As Integer = 0 To dtPag.Tables(0).Rows.Count - 1

            Dim StrDataScad As String = dtPag.Tables(0).Rows(rowPag)("DataScadenzaRata")
            Dim StrImportoRata As Decimal = dtPag.Tables(0).Rows(rowPag)("ImportoRata")

            ' "FACC" layouts get "-date   amount" lines with the first three instalments in
            ' TxtRata. Other types get "Scad. n: date   amount" lines with the first four. The
            ' rest go to TxtRata2; e.g. five FACC instalments put 1–3 in par_Scadenze and 4–5 in
            ' par_Scadenze2.
            If strTipoFattura = "FACC" Then
                If NumRata <= 3 Then
                    TxtRata = TxtRata & "-" & StrDataScad & Space(6) & Format(StrImportoRata, StrFormat) & vbNewLine
                Else
                    TxtRata2 = TxtRata2 & "-" & StrDataScad & Space(6) & Format(StrImportoRata, StrFormat) & vbNewLine

                End If
            Else
                If NumRata <= 4 Then
                    TxtRata = TxtRata & "Scad. " & NumRata & ": " & StrDataScad & Space(6) & Format(StrImportoRata, StrFormat) & vbNewLine
                Else
                    TxtRata2 = TxtRata2 & "Scad. " & NumRata & ": " & StrDataScad & Space(6) & Format(StrImportoRata, StrFormat) & vbNewLine
                End If
            End If
            ' NumRata counts from 1 in the order the dataset returns the rows, so it drives both
            ' the split point and the printed index.
            NumRata = NumRata + 1
        Next

        If strTipoFattura = "FACC" Then
            ' The heading is prefixed only to the first block, and even when there are no
            ' instalments, so a FACC sheet always shows the label.
            TxtRata = "Scadenze : " & vbNewLine & TxtRata
        End If

        '---------- DEFINISCO IL MIO RIT ACC 
        Dim RitAcc As Decimal
        Dim ImponibileACC As Decimal
        ' Detail lines of the document, used only to find the taxable base subject to withholding
        ' tax.
        Dim dr As DataSet = DSTabDocumenti_Dettaglio(intIDDocFattura, False)
        For i As Integer = 0 To dr.Tables(0).Rows.Count - 1


            ImponibileACC = dr.Tables(0).Rows(i)("TotaleImponibile")

            ' A null flag is written back as False into the in-memory row so the Boolean
            ' comparison below has a value to test.
            If dr.Tables(0).Rows(i)("CalcRitAcconto") Is System.DBNull.Value Then
                dr.Tables(0).Rows(i)("CalcRitAcconto") = False
            End If

            ' RitAcc sums TotaleImponibile of flagged lines only; lines of 100 (flagged), 50 (not
            ' flagged) and 30 (null flag) give 100.
            If dr.Tables(0).Rows(i)("CalcRitAcconto") = True Then
                RitAcc = RitAcc + ImponibileACC
            End If

        Next

        '-----------

        Dim pathLogo As String

        ' Each helper returns a ready-made text block for the company header, the customer and the
        ' delivery destination.
        Dim DatiAzienda As String = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocFattura)
        Dim Destinatario As String = RecuperaDestinatario(intIDDocFattura)
        Dim Destinazione As String = RecuperaDestinazione(intIDDocFattura)

        Dim Denominazione As String
        Dim NoteGeneriche As String
        Dim NotePieDiPagina As String
        Dim dt As DataSet = DSAziendaCorrente()

        ' Denominazione and pathLogo keep the values of the last company row.
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            Denominazione = Trim(dt.Tables(0).Rows(i)("Denominazione"))
            ' "Locale" takes the path from RecuperPathLogo, "NoCopia" from the company's
            ' PathFileLogo column; any other setting leaves pathLogo unassigned.
            If _tipologiaPathLogo() = "Locale" Then
                pathLogo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then

                If Convert.ToString(dt.Tables(0).Rows(i)("PathFileLogo")).Trim Is Nothing Then
                    pathLogo = ""
                Else
                    pathLogo = Convert.ToString(dt.Tables(0).Rows(i)("PathFileLogo")).Trim
                End If
            End If


        Next

        ' Trial installs replace the company name and header texts so printed documents show
        ' placeholder data.
        If verDemoLimitIns = True Then
            Denominazione = "Software Demo"
            DatiAzienda = "AZIENDA DI PROVA - versione di valutazione"
            DatiAzienda = "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            NoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
        End If

        ' An empty instalment block becomes "" so the report parameter receives text rather than
        ' Nothing.
        If TxtRata = Nothing Then
            TxtRata = ""
        End If

        ' When instalments are not to be printed, both blocks are cleared after the step above, so
        ' the report gets Nothing for both.
        If _StampaRatePagamentiInFattura() = False Then
            TxtRata = Nothing
            TxtRata2 = Nothing
        End If


        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'IL DOCUMENTO PADRE

        Dim parametri As New List(Of ReportParameter)
        ' Layout name from the settings, trimmed; passed to the report along with the decimal
        ' counts used for prices and totals.
        Dim ModelloStampa As String = Trim(_ModelloReport())

        parametri.Add(New ReportParameter("par_ModelloStampa", ModelloStampa))
        ' The report parameter takes text, so the flag is passed as its string form.
        parametri.Add(New ReportParameter("par_DataProdUgualedataDoc", Convert.ToString(intDataProdLottoUgualeDataDoc)))
        parametri.Add(New ReportParameter("par_PathFileLogo", pathLogo))

        parametri.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        parametri.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))

        parametri.Add(New ReportParameter("par_Denominazione", Trim(Denominazione)))

        parametri.Add(New ReportParameter("par_DatiAzienda", Trim(DatiAzienda)))

        parametri.Add(New ReportParameter("par_Destinatario", Trim(Destinatario)))

        parametri.Add(New ReportParameter("par_Destinazione", Trim(Destinazione)))

        parametri.Add(New ReportParameter("par_SommaImponibile", SommaImponibile))
        parametri.Add(New ReportParameter("par_SommaImposta", SommaImposta))
        parametri.Add(New ReportParameter("par_iva", iva))
        parametri.Add(New ReportParameter("par_DescrizioneIVA", AliquoteIVA))
        parametri.Add(New ReportParameter("par_Scadenze", TxtRata))

        parametri.Add(New ReportParameter("par_Scadenze2", TxtRata2))
        ' The Boolean is implicitly converted to its string form for the report.
        parametri.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))

        ''''''''''''''''''''''
        '' Le spese 

        Dim modPag As String
        Dim DescSpesa As String
        Dim PrezzoSpesa As String
        Dim AliqIvaSpesa As String
        Dim Sconto As String

        Dim dtTAbDoc As DataSet = DSTabDocumenti(intIDDocFattura)

        ' The header dataset is expected to hold the single row of this document; every parameter
        ' below is appended once per row read.
        For i As Integer = 0 To dtTAbDoc.Tables(0).Rows.Count - 1

            ' Null columns are mapped to "" here so the report receives empty text for payment
            ' method and expense fields.
            If dtTAbDoc.Tables(0).Rows(i)("ModalitàPagamento") Is System.DBNull.Value Then
                modPag = ""
            Else
                modPag = Trim(dtTAbDoc.Tables(0).Rows(i)("ModalitàPagamento"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("DescrizioneSpesa") Is System.DBNull.Value Then
                DescSpesa = ""
            Else
                DescSpesa = Trim(dtTAbDoc.Tables(0).Rows(i)("DescrizioneSpesa"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("PrezzoSpesa") Is System.DBNull.Value Then
                PrezzoSpesa = ""
            Else
                PrezzoSpesa = Trim(dtTAbDoc.Tables(0).Rows(i)("PrezzoSpesa"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("AliqIVASpesa") Is System.DBNull.Value Then
                AliqIvaSpesa = ""
            Else
                AliqIvaSpesa = Trim(dtTAbDoc.Tables(0).Rows(i)("AliqIVASpesa"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("IDDestinazione") Is System.DBNull.Value Then
                Dim varDestinazione As Integer = Nothing
            Else
                Dim varDestinazione As Integer = dtTAbDoc.Tables(0).Rows(i)("IDDestinazione")
            End If

            ' A value is shown with a percent sign (10 becomes "10%"), while a missing discount
            ' prints as a bare "0".
            If dtTAbDoc.Tables(0).Rows(i)("Sconto") Is System.DBNull.Value Then
                Sconto = "0"
            Else
                Sconto = dtTAbDoc.Tables(0).Rows(i)("Sconto") & "%"
            End If

            Dim percSuImponRitAcc As Single
            ' Without a stored share the withholding applies to the whole base (100%); without a
            ' stored rate it is 0.
            If dtTAbDoc.Tables(0).Rows(i)("percSuImponRitAcc") Is System.DBNull.Value Then
                percSuImponRitAcc = 100
            Else
                percSuImponRitAcc = dtTAbDoc.Tables(0).Rows(i)("percSuImponRitAcc")
            End If

            Dim percRitAcconto As Single
            If dtTAbDoc.Tables(0).Rows(i)("percRitAcconto") Is System.DBNull.Value Then
                percRitAcconto = 0
            Else
                percRitAcconto = dtTAbDoc.Tables(0).Rows(i)("percRitAcconto")
            End If


            ' Inserito se presente ritenuta
            Dim MsgRitAcconto As String
            ' With no rate the label is plain. With rate 20, share 100 and RitAcc 100 it reads
            ' "Rit.Acconto (20%)", then a new line with "sul 100 % di 100.00" in the current
            ' culture's format.
            If percRitAcconto = 0 Then
                MsgRitAcconto = "Rit.Acconto "
            Else
                Dim ImponibileRitAcconto As String = String.Format("{0:N}", RitAcc)
                MsgRitAcconto = "Rit.Acconto (" & percRitAcconto & "%)" & vbNewLine & "sul " & percSuImponRitAcc & " % di " & ImponibileRitAcconto
            End If

            Dim RitAcconto As String
            If dtTAbDoc.Tables(0).Rows(i)("RitAcconto") Is System.DBNull.Value Then
                RitAcconto = ""
            Else
                RitAcconto = (dtTAbDoc.Tables(0).Rows(i)("RitAcconto"))
            End If

            ' Missing net amount, notes and date stay Nothing rather than "", so these parameters
            ' are passed without a value.
            Dim NettoAPagare As String
            If dtTAbDoc.Tables(0).Rows(i)("NettoAPagare") Is System.DBNull.Value Then
                NettoAPagare = Nothing
            Else
                NettoAPagare = (dtTAbDoc.Tables(0).Rows(i)("NettoAPagare"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("NoteGeneriche") Is System.DBNull.Value Then
                NoteGeneriche = Nothing
            Else
                ' This row value replaces the trial placeholder set earlier, which is why the
                ' trial override is applied again further down.
                NoteGeneriche = (dtTAbDoc.Tables(0).Rows(i)("NoteGeneriche"))
            End If

            If dtTAbDoc.Tables(0).Rows(i)("NotePieDiPagina") Is System.DBNull.Value Then
                NotePieDiPagina = Nothing
            Else
                NotePieDiPagina = dtTAbDoc.Tables(0).Rows(i)("NotePieDiPagina")
            End If

            Dim DataDoc As String
            If dtTAbDoc.Tables(0).Rows(i)("DataDocumento") Is System.DBNull.Value Then
                DataDoc = Nothing
            Else
                DataDoc = (dtTAbDoc.Tables(0).Rows(i)("DataDocumento"))
            End If

            ' Vehicle data for the repair document: brand, model, plate, chassis number and
            ' mileage, trimmed and passed as text.
            Dim Marca As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Marca")))
            Dim ModelloAutomezzo As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("ModelloAutomezzo")))
            Dim Targa As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Targa")))
            Dim Telaio As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Telaio")))
            Dim KmPercorsi As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("KmPercorsi")))

            parametri.Add(New ReportParameter("par_Marca", Marca))
            parametri.Add(New ReportParameter("par_ModelloVeicolo", ModelloAutomezzo))
            parametri.Add(New ReportParameter("par_Targa", Targa))
            parametri.Add(New ReportParameter("par_Telaio", Telaio))
            parametri.Add(New ReportParameter("par_KmPercorsi", KmPercorsi))

            ' Document number and totals are passed in the string form of the stored values; no
            ' decimal formatting is applied here.
            Dim Numerazione As String = dtTAbDoc.Tables(0).Rows(i)("Numerazione")
            Dim ImponibileTotale As String = dtTAbDoc.Tables(0).Rows(i)("TotaleImponibile")
            Dim StrIvaTotale As String = dtTAbDoc.Tables(0).Rows(i)("TotaleIVA")
            Dim IvatoTotale As String = dtTAbDoc.Tables(0).Rows(i)("TotaleIvato")


            ' Transport fields are read for every document type, but they become parameters only
            ' in the FACC branch.
            Dim CausaleTrasporto As String = Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("CausaleTrasporto"))
            Dim SpedizioneMezzo As String = Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("SpedizioneMezzo"))
            Dim Vettore As String = Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Vettore"))
            Dim Porto As String = Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Porto"))
            Dim ColliAspetto As String = Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("ColliAspetto"))
            Dim Peso As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("Peso")))
            Dim ColliNum As String = Trim(Convert.ToString(dtTAbDoc.Tables(0).Rows(i)("ColliNum")))

            'verifico che questi campi non siano vuoti. 


            Dim dataTrasporto As String
            ' Transport date and time default to "" when not stored, so the sheet prints blank
            ' fields.
            If dtTAbDoc.Tables(0).Rows(i)("DataTrasporto") Is System.DBNull.Value Then
                dataTrasporto = ""

            Else
                dataTrasporto = dtTAbDoc.Tables(0).Rows(i)("DataTrasporto")
            End If

            Dim oraTrasporto As String
            If dtTAbDoc.Tables(0).Rows(i)("OraTrasporto") Is System.DBNull.Value Then
                oraTrasporto = ""

            Else
                oraTrasporto = dtTAbDoc.Tables(0).Rows(i)("OraTrasporto")
            End If

            Dim Acconto As String
            ' A down payment of 50 with two price decimals becomes the _TipoValuta text, a space
            ' and 50 with two decimals; without one the parameter has no value.
            If dtTAbDoc.Tables(0).Rows(i)("Acconto") Is System.DBNull.Value Then
                Acconto = Nothing
            Else
                Acconto = String.Format("{0:N" & SQL_intNumDecPrz() & "}", dtTAbDoc.Tables(0).Rows(i)("Acconto"))
                Acconto = _TipoValuta() & " " & Acconto
            End If

            parametri.Add(New ReportParameter("par_Acconto", Acconto))

            parametri.Add(New ReportParameter("valTotImponibile", ImponibileTotale))
            parametri.Add(New ReportParameter("valTotIVA", StrIvaTotale))
            parametri.Add(New ReportParameter("valTotIvato", IvatoTotale))

            parametri.Add(New ReportParameter("par_DataDoc", Trim(DataDoc)))
            parametri.Add(New ReportParameter("par_NumDocumento", Trim(Numerazione)))
            parametri.Add(New ReportParameter("par_ModalitàPagamento", modPag))
            parametri.Add(New ReportParameter("par_DescrizioneSpesa", DescSpesa))
            parametri.Add(New ReportParameter("par_PrezzoSpesa", PrezzoSpesa))
            parametri.Add(New ReportParameter("par_AliqIvaSpesa", AliqIvaSpesa))
            parametri.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(percRitAcconto)))

            parametri.Add(New ReportParameter("par_RitAcconto", RitAcconto))
            parametri.Add(New ReportParameter("par_NettoAPagare", NettoAPagare))
            parametri.Add(New ReportParameter("par_MsgRitAcconto", MsgRitAcconto))

            parametri.Add(New ReportParameter("par_Sconto", Sconto))

            ' Re-applies the trial placeholders after the row values have overwritten the notes.
            If verDemoLimitIns = True Then
                DatiAzienda = "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
                NoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            End If

            parametri.Add(New ReportParameter("par_NoteGeneriche", NoteGeneriche))
            parametri.Add(New ReportParameter("par_NotePieDiPagina", NotePieDiPagina))

            ' Carrier, loading and party parameters are added only for "FACC"; for other document
            ' types they are absent from the list.
            If strTipoFattura = "FACC" Then


                parametri.Add(New ReportParameter("par_CausaleTrasporto", CausaleTrasporto))
                parametri.Add(New ReportParameter("par_SpedizioneMezzo", SpedizioneMezzo))
                parametri.Add(New ReportParameter("par_Vettore", Vettore))
                parametri.Add(New ReportParameter("par_Porto", Porto))
                parametri.Add(New ReportParameter("par_ColliAspetto", ColliAspetto))
                parametri.Add(New ReportParameter("par_Peso", Peso))
                parametri.Add(New ReportParameter("par_ColliNum", ColliNum))
                parametri.Add(New ReportParameter("par_DataTrasporto", dataTrasporto))
                parametri.Add(New ReportParameter("par_OraTrasporto", oraTrasporto))


                ''' diversi campi per il "cliente"
                Dim DatiDelVettore As String = RecuperaDatiDelvettore(intIDDocFattura)
                Dim DatiDelCommmittente As String = RecuperaDatiDelCommmittente(intIDDocFattura)
                Dim DatiDelCaricatore As String = RecuperaDatiDelCaricatore(intIDDocFattura)
                Dim DatiDelProprietario As String = RecuperaDatiDelProprietario(intIDDocFattura)
                Dim DatiDiCarico As String = RecuperaDatiLuogoDiCarico(intIDDocFattura)
                Dim DatiDiScarico As String = RecuperaDatiLuogoDiScarico(intIDDocFattura)
                Dim DatiDelCompilatore As String = RecuperaDatiCompilatore(intIDDocFattura)

                parametri.Add(New ReportParameter("par_DatiDelVettore", DatiDelVettore))
                parametri.Add(New ReportParameter("par_DatiDelCommittente", DatiDelCommmittente))
                parametri.Add(New ReportParameter("par_DatiDelCaricatore", DatiDelCaricatore))
                parametri.Add(New ReportParameter("par_DatiDelProprietario", DatiDelProprietario))
                parametri.Add(New ReportParameter("par_DatiDelCompilatore", DatiDelCompilatore))

                parametri.Add(New ReportParameter("par_LuogoDiCarico", DatiDiCarico))
                parametri.Add(New ReportParameter("Par_LuogoDiScarico", DatiDiScarico))

            End If


        Next

        ' The list holds every parameter added above, in the order they were appended.
        Return parametri

    End Function

End Module
