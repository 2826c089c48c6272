Imports Microsoft.Reporting.WinForms

Partial Module ModuloFunzioniStampe


    ''' <summary>
    ''' Builds one ReportParameter per report field, in three passes: the VAT summary, the payment
    ''' installments and the document header rows. Per-rate VAT data is joined into
    ''' newline-separated text, so the report shows parallel columns whose Nth lines belong
    ''' together.
    ''' </summary>
    Public Function Parametri_StampaVBanco(ByVal intIDDocFattura As Integer, ByVal bitStampaPrzIvati As Boolean)

        Dim tipoDocumento As String
        Dim strNumDocumento As String
        Dim strTotImponib As String
        Dim strSommaImponibile As String
        Dim strTotIVA As String
        Dim strTotIvato As String
        Dim strSommaImposta As String
        Dim strIvatoExtra As String
        Dim strTotTele As String
        Dim strTotalDocumento As String
        Dim strDataDocumento As String
        Dim strPathFileLogo As String
        Dim strTotIndetraibili As String
        Dim strTotDaDedurre As String
        Dim strTotaleDocumento As String
        Dim strTotRitAcconto As String
        Dim strFormatted As String
        Dim strNote As String
        Dim strNotePiede As String
        Dim ModalitàPagamento As String
        Dim sconto As String
        Dim strDescrizioneSpesa As String
        Dim strPrezzoSpesa As String
        Dim strAliqIVASpesa As String


        Dim svuInf_AliqIva As String = Nothing
        Dim svuImponib As String = Nothing
        Dim svuImposta As String = Nothing
        Dim par_TipoIVA As String = Nothing

        Dim svuScadenza As String = Nothing
        Dim svuScadenzaExtra As String = Nothing


        Dim strDaticlientefatt As String
        Dim strDatiDellaDestinazione As String
        Dim par_Denominazione As String
        Dim par_Indirizzo As String
        Dim par_CittaProv As String

        ' Starts at zero and adds the taxable amount of each detail line flagged CalcRitAcconto.
        Dim float_TotaleImpRitAcconto As Single

        Dim strDatiAziendaGenerico As String


        'Recupero le somme  dei documenti effettuate tra le linee
        Dim svuDSSommaAliquoteIVA As DataSet = ModSQL_AggDocumenti.SQL_DSSommaAliquotaIVA(intIDDocFattura)
        ' Each summary row appends one line to four parallel strings: taxable amount, tax, rate
        ' and rate description. Two rates with taxable amounts 100 and 50 and two total decimals
        ' give "100.00" CrLf "50.00" CrLf in svuImponib. Separators follow the current culture.
        For i = 0 To svuDSSommaAliquoteIVA.Tables(0).Rows.Count() - 1
            Dim svu_Imponibile As Decimal = svuDSSommaAliquoteIVA.Tables(0).Rows(i).Item("TotaleImponibile")
            ' The N format has no effect on a string argument, and a Nothing argument formats as
            ' empty text. So the first part just reproduces what has built up so far, and only the
            ' new Decimal value gets the configured number of total decimals.
            svuImponib = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc() & "}", svuImponib) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc() & "}", svu_Imponibile) & vbCrLf
            Dim svu_Imposta As Decimal = svuDSSommaAliquoteIVA.Tables(0).Rows(i).Item("TotaleImposta")
            svuImposta = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc() & "}", svuImposta) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc() & "}", svu_Imposta) & vbCrLf
            Dim svu_Aliquota As Decimal = svuDSSommaAliquoteIVA.Tables(0).Rows(i).Item("AliquotaIVA")
            ' A plain "N" with no precision uses the culture's default number of decimals, not the
            ' document's total-decimals setting.
            svuInf_AliqIva = String.Format("{0:N}", svuInf_AliqIva) & String.Format("{0:N}", svu_Aliquota) & vbCrLf
            Dim svu_TipoIVA As String = Mod_TabCodiciIva.SQL_RicavaDescrIva(svuDSSommaAliquoteIVA.Tables(0).Rows(i).Item("IDCodiceIva"))
            par_TipoIVA = par_TipoIVA & svu_TipoIVA & vbCrLf

        Next

        ' With no VAT rows these strings are still Nothing. Each gets the text "0" so the report
        ' receives a value instead of an empty one.
        If svuImponib = Nothing Then svuImponib = String.Format("{0:N3}", "0")
        If svuImposta = Nothing Then svuImposta = String.Format("{0:N3}", "0")
        If svuInf_AliqIva = Nothing Then svuInf_AliqIva = String.Format("{0:N}", "0")


        Dim strFormat As String
        strFormat = RicavaFormattazioneNumeri(2, _TipoValuta())

        ' Installments are filtered by document and sorted by DataScadenzaRata. That order sets
        ' the numbers "Scad. 1", "Scad. 2" and so on.
        Dim svuTabella As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocFattura & "'", "DataScadenzaRata")

        Dim contaN As Integer = 1
        For i = 0 To svuTabella.Tables(0).Rows.Count() - 1

            Dim dataScadenzaRata As String = svuTabella.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim importoRata As Decimal = svuTabella.Tables(0).Rows(i).Item("ImportoRata")

            ' Only the first four installments go into svuScadenza. With six installments, numbers
            ' 1–4 land there and numbers 5–6 go to svuScadenzaExtra. Each line is "Scad. n: date",
            ' six spaces, then the amount formatted with strFormat.
            If contaN <= 4 Then
                svuScadenza = svuScadenza & "Scad. " & contaN & ": " & dataScadenzaRata & Space(6) & Format(importoRata, strFormat) & vbCrLf
            Else
                svuScadenzaExtra = svuScadenzaExtra & "Scad. " & contaN & ": " & dataScadenzaRata & Space(6) & Format(importoRata, strFormat) & vbCrLf
            End If

            contaN = contaN + 1
        Next

        Dim svuTabDocumenti As DataSet = DSTabDocumenti_Dettaglio(CStr(intIDDocFattura), False)

        For i = 0 To svuTabDocumenti.Tables(0).Rows.Count() - 1
            Dim svuImponibileLinee As Single = svuTabDocumenti.Tables(0).Rows(i).Item("TotaleImponibile")

            ' A null CalcRitAcconto is written back into the row as False, so the Boolean test
            ' below compares a real value.
            If svuTabDocumenti.Tables(0).Rows(i).Item("CalcRitAcconto") Is DBNull.Value Then
                svuTabDocumenti.Tables(0).Rows(i).Item("CalcRitAcconto") = False
            End If
            If svuTabDocumenti.Tables(0).Rows(i).Item("CalcRitAcconto") = True Then
                float_TotaleImpRitAcconto += svuImponibileLinee
            End If

        Next

        '----------------------------------------------------------------
        '--- CREAZIONE PARAMETRI DELL'INTESTAZIONE DEL DOCUMENTO ----
        '----------------------------------------------------------------

        'Dati Azienda
        strDatiAziendaGenerico = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocFattura)

        'Dati Destinatario (Cliente)
        strDaticlientefatt = RecuperaDestinatario(intIDDocFattura)

        'Dati Destinazione
        strDatiDellaDestinazione = RecuperaDestinazione(intIDDocFattura)

        Dim svuDSDatiAzienda As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente

        ' If several company rows are returned, the last row's name and logo path win.
        For ii = 0 To svuDSDatiAzienda.Tables(0).Rows.Count() - 1
            par_Denominazione = Trim(svuDSDatiAzienda.Tables(0).Rows(ii).Item("Denominazione"))

            ' The logo source depends on _tipologiaPathLogo. "Locale" asks RecuperPathLogo, and
            ' "NoCopia" uses the company's stored path. Any other value leaves strPathFileLogo
            ' unset.
            If _tipologiaPathLogo() = "Locale" Then
                strPathFileLogo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                ' Convert.ToString turns a DBNull path into an empty string before it is trimmed.
                If Convert.ToString(svuDSDatiAzienda.Tables(0).Rows(ii).Item("PathFileLogo")).Trim() Is Nothing Then strPathFileLogo = "" Else strPathFileLogo = Convert.ToString(svuDSDatiAzienda.Tables(0).Rows(ii).Item("PathFileLogo")).Trim()
            End If

        Next


        ' In the demo build the company name, the company block and the notes are replaced with
        ' trial text. The notes are read again from each document row below, so the replacement is
        ' repeated inside that loop.
        If verDemoLimitIns = True Then
            par_Denominazione = "Software Demo"
            strDatiAziendaGenerico = "AZIENDA DI PROVA - versione di valutazione" & vbCrLf &
            "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNote = "AZIENDA DI PROVA - versione di valutazione"
            strNotePiede = "AZIENDA DI PROVA - versione di valutazione"
        End If

        ' Makes sure the installment text is an empty string rather than Nothing when the document
        ' has no installments.
        If svuScadenza = Nothing Then svuScadenza = ""
        If strTotTele = Nothing Then strTotTele = ""

        ' Each parameter name must match a parameter declared in the report definition.
        Dim modrep As New List(Of ReportParameter)

        modrep.Add(New ReportParameter("par_PathFileLogo", strPathFileLogo))
        modrep.Add(New ReportParameter("int_NumDecPrz", CStr(ModSQL_TabParametri.SQL_intNumDecPrz())))
        modrep.Add(New ReportParameter("int_NumDecTotDoc", CStr(ModSQL_TabParametri.SQL_intNumDecTotDoc())))
        modrep.Add(New ReportParameter("par_Denominazione", Trim(par_Denominazione)))
        modrep.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAziendaGenerico)))
        modrep.Add(New ReportParameter("par_Destinatario", Trim(strDaticlientefatt)))
        modrep.Add(New ReportParameter("par_Destinazione", Trim(strDatiDellaDestinazione)))
        modrep.Add(New ReportParameter("par_SommaImponibile", svuImponib))
        modrep.Add(New ReportParameter("par_SommaImposta", svuImposta))
        modrep.Add(New ReportParameter("par_iva", svuInf_AliqIva))
        modrep.Add(New ReportParameter("par_DescrizioneIVA", par_TipoIVA))
        modrep.Add(New ReportParameter("par_Scadenze", svuScadenza & svuScadenzaExtra))
        ' CStr of a Boolean gives "True" or "False", which the report reads to decide whether
        ' prices are shown with VAT included.
        modrep.Add(New ReportParameter("par_PrzIvati", CStr(bitStampaPrzIvati)))

        '==========================================================================================================
        '====  Sequenza principale del documento fiscale
        '==========================================================================================================

        Dim ds As DataSet = DSTabDocumenti(intIDDocFattura)

        ' Every document row adds the same set of parameter names, so the list holds one set per
        ' row returned. If no rows come back, none of these header parameters are added.
        For i = 0 To ds.Tables(0).Rows.Count() - 1

            ' A null date stays Nothing, and Trim turns it into an empty string when the parameter
            ' is built.
            If ds.Tables(0).Rows(i).Item("DataDocumento") Is DBNull.Value Then
                strDataDocumento = Nothing
            Else
                strDataDocumento = ds.Tables(0).Rows(i).Item("DataDocumento")
            End If

            If ds.Tables(0).Rows(i).Item("ModalitàPagamento") Is DBNull.Value Then
                ModalitàPagamento = ""
            Else
                ModalitàPagamento = Trim(ds.Tables(0).Rows(i).Item("ModalitàPagamento"))
            End If

            If ds.Tables(0).Rows(i).Item("DescrizioneSpesa") Is DBNull.Value Then
                strDescrizioneSpesa = ""
            Else
                strDescrizioneSpesa = Trim(ds.Tables(0).Rows(i).Item("DescrizioneSpesa"))
            End If

            If ds.Tables(0).Rows(i).Item("PrezzoSpesa") Is DBNull.Value Then
                strPrezzoSpesa = ""
            Else
                strPrezzoSpesa = Trim(ds.Tables(0).Rows(i).Item("PrezzoSpesa"))
            End If

            If ds.Tables(0).Rows(i).Item("AliqIVASpesa") Is DBNull.Value Then
                strAliqIVASpesa = ""
            Else
                strAliqIVASpesa = Trim(ds.Tables(0).Rows(i).Item("AliqIVASpesa"))
            End If

            If ds.Tables(0).Rows(i).Item("NoteGeneriche") Is DBNull.Value Then
                strNote = Nothing
            Else
                strNote = ds.Tables(0).Rows(i).Item("NoteGeneriche")
            End If

            If ds.Tables(0).Rows(i).Item("NotePieDiPagina") Is DBNull.Value Then
                strNotePiede = Nothing
            Else
                strNotePiede = ds.Tables(0).Rows(i).Item("NotePieDiPagina")
            End If

            ' With no discount the text is a bare "0". Otherwise the percent sign is added, so a
            ' stored 10 becomes "10%".
            If ds.Tables(0).Rows(i).Item("Sconto") Is DBNull.Value Then
                sconto = "0"
            Else
                sconto = ds.Tables(0).Rows(i).Item("Sconto") & "%"
            End If

            ' These four columns are converted to String without the DBNull checks used above, so
            ' the row must carry non-null values for them.
            strNumDocumento = ds.Tables(0).Rows(i).Item("Numerazione")
            strTotImponib = ds.Tables(0).Rows(i).Item("TotaleImponibile")
            strTotIVA = ds.Tables(0).Rows(i).Item("TotaleIVA")
            strTotIvato = ds.Tables(0).Rows(i).Item("TotaleIvato")

            modrep.Add(New ReportParameter("par_DataDoc", Trim(strDataDocumento)))
            modrep.Add(New ReportParameter("par_NumDocumento", Trim(strNumDocumento)))
            modrep.Add(New ReportParameter("valTotImponibile", strTotImponib))
            modrep.Add(New ReportParameter("valTotIVA", strTotIVA))
            modrep.Add(New ReportParameter("valTotIvato", strTotIvato))
            modrep.Add(New ReportParameter("par_ModalitàPagamento", ModalitàPagamento))
            modrep.Add(New ReportParameter("par_DescrizioneSpesa", strDescrizioneSpesa))
            modrep.Add(New ReportParameter("par_PrezzoSpesa", strPrezzoSpesa))
            modrep.Add(New ReportParameter("par_AliqIvaSpesa", strAliqIVASpesa))

            ' The vehicle columns are turned into text before Trim, so a null column gives "".
            Dim par_Marca As String = Trim(ds.Tables(0).Rows(i).Item("Marca").ToString())
            Dim par_ModelloVeicolo As String = Trim(ds.Tables(0).Rows(i).Item("ModelloAutomezzo").ToString())
            Dim par_Targa As String = Trim(ds.Tables(0).Rows(i).Item("Targa").ToString())
            Dim par_Telaio As String = Trim(ds.Tables(0).Rows(i).Item("Telaio").ToString())
            Dim par_KmPercorsi As String = Trim(ds.Tables(0).Rows(i).Item("KmPercorsi").ToString())
            modrep.Add(New ReportParameter("par_Marca", par_Marca))
            modrep.Add(New ReportParameter("par_ModelloVeicolo", par_ModelloVeicolo))
            modrep.Add(New ReportParameter("par_Targa", par_Targa))
            modrep.Add(New ReportParameter("par_Telaio", par_Telaio))
            modrep.Add(New ReportParameter("par_KmPercorsi", par_KmPercorsi))

            ' This runs after the notes are read from the row, so the demo text overrides whatever
            ' the document stores.
            If verDemoLimitIns = True Then
                strNote = "AZIENDA DI PROVA - versione di valutazione"
                strNotePiede = "AZIENDA DI PROVA - versione di valutazione"
            End If

            modrep.Add(New ReportParameter("par_NoteGeneriche", strNote))
            modrep.Add(New ReportParameter("par_NotePieDiPagina", strNotePiede))
            modrep.Add(New ReportParameter("par_Sconto", sconto))

        Next

        ' The function declares no return type, so the caller gets the list typed as Object and
        ' must treat it as a List(Of ReportParameter).
        Return modrep
    End Function


End Module
