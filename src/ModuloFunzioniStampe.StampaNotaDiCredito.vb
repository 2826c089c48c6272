Imports System.Security.Cryptography
Imports Zen.Barcode
Imports ClosedXML.Excel
Imports System.Web
Imports Newtonsoft.Json
Imports Microsoft.Reporting.WinForms

Partial Module ModuloFunzioniStampe


#Region "Stampa Nota di Credito"

    ''' <summary>
    ''' Builds the list of ReportViewer parameters for printing one credit note, identified by its
    ''' document ID. The data comes in several passes: VAT groups, payment instalments, detail lines
    ''' for the withholding base, company header and logo, and then the document row itself.
    ''' bitStampaPrzIvati is not used in any calculation and is passed straight through as
    ''' par_PrzIvati.
    ''' </summary>
    Function Parametri_StampaNotaDiCredito(ByVal intIDDocNotaCredito As Integer, ByVal bitStampaPrzIvati As Boolean)

        ' Each row holds the taxable amount, tax, rate and VAT code of one VAT group of this
        ' document.
        Dim dstImponibile As DataSet
        dstImponibile = SQL_DSSommaAliquotaIVA(intIDDocNotaCredito)

        ' These four strings are built in step, one line per VAT group, so that line n of each
        ' parameter refers to the same rate when the report prints them side by side.
        Dim strSommaImponibile As String = vbNullString, strSommaImposta As String = vbNullString, strIVA As String = vbNullString, strDescrizioneIVA As String = vbNullString

        For index = 0 To dstImponibile.Tables(0).Rows.Count - 1
            Dim decGruppoImponibile As Decimal = dstImponibile.Tables(0).Rows(index)("TotaleImponibile")
            ' The accumulated text is a String, and the N format applies only to numbers, so it
            ' passes through unchanged. Only the new group amount is formatted, with
            ' SQL_intNumDecTotDoc decimals, and then a line break is appended.
            strSommaImponibile = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strSommaImponibile) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", decGruppoImponibile) & vbCrLf

            Dim decGruppoImposta As Decimal = dstImponibile.Tables(0).Rows(index)("TotaleImposta")
            strSommaImposta = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", strSommaImposta) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", decGruppoImposta) & vbCrLf

            Dim decAliquotaIVA As Decimal = dstImponibile.Tables(0).Rows(index)("AliquotaIVA")
            ' With no precision given, "{0:N}" uses the culture's default of two decimals, so a
            ' rate of 22 prints as 22.00 under the current culture's separators.
            strIVA = String.Format("{0:N}", strIVA) & String.Format("{0:N}", decAliquotaIVA) & vbCrLf

            'individua il codice Iva a cui si riferisce la percentuale
            Dim strDescriIva As String = SQL_RicavaDescrIva(dstImponibile.Tables(0).Rows(index)("IDCodiceIva"))
            ' The VAT code description is appended on its own line, matching the position of its
            ' rate in strIVA.
            strDescrizioneIVA = strDescrizioneIVA & strDescriIva & vbCrLf
        Next

        ' When there are no VAT groups, each column gets a single "0". Because the argument is the
        ' string "0" and not a number, the N3 format leaves it as "0".
        If strSommaImponibile = vbNullString OrElse strSommaImponibile = Nothing Then strSommaImponibile = String.Format("{0:N3}", "0")
        If strSommaImposta = vbNullString OrElse strSommaImposta = Nothing Then strSommaImposta = String.Format("{0:N3}", "0")
        If strIVA = vbNullString OrElse strIVA = Nothing Then strIVA = String.Format("{0:N}", "0")

        ' Number format with two decimals for the current currency type, used below for the
        ' instalment amounts.
        Dim strFormatNum2decimal As String = RicavaFormattazioneNumeri(2, _TipoValuta)

        ' The instalment amount is held as Decimal, so each value from ImportoRata keeps its
        ' full precision before it is formatted.
        Dim decImportoRata As Decimal

        '*** SCADENZE PAGAMENTI
        Dim dstPagamenti As DataSet = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocNotaCredito & "'", "DataScadenzaRata")
        Dim strScadenza As String = vbNullString, strScadenze As String = vbNullString
        Dim strScadenzeVar1 As String = vbNullString, strScadenzeVar2 As String = vbNullString

        ' The counter starts at 1 so that the printed labels read "Scad. 1", "Scad. 2", and so on,
        ' rather than following the zero-based row index.
        Dim intRowPagamento As Integer = 1
        For index = 0 To dstPagamenti.Tables(0).Rows.Count - 1
            strScadenza = dstPagamenti.Tables(0).Rows(index)("DataScadenzaRata")
            decImportoRata = dstPagamenti.Tables(0).Rows(index)("ImportoRata")

            ' Instalments 1 to 4 go into strScadenzeVar1 and later ones into strScadenzeVar2. Each
            ' line reads "Scad. n: " followed by the date, six spaces and the amount formatted
            ' with two decimals.
            If intRowPagamento <= 4 Then
                strScadenzeVar1 &= "Scad. " & intRowPagamento & ": " & strScadenza & Space(6) & Format(decImportoRata, strFormatNum2decimal) & vbCrLf
            Else
                strScadenzeVar2 &= "Scad. " & intRowPagamento & ": " & strScadenza & Space(6) & Format(decImportoRata, strFormatNum2decimal) & vbCrLf
            End If
            intRowPagamento += 1
        Next
        '*** 

        '*** CALCOLA IMPONIBILE SOGGETTO A RIT ACCONTO X IL CALCOLO RIT ACCONTO
        Dim dstDocumentiDett = DSTabDocumenti_Dettaglio(intIDDocNotaCredito, False)
        ' decRitAliq starts at zero and becomes the sum of the taxable amounts of the detail lines
        ' flagged for withholding tax. It stays zero when no line is flagged.
        Dim decTotImponibileRitA As Decimal, decRitAliq As Decimal = 0

        For index = 0 To dstDocumentiDett.Tables(0).Rows.Count - 1
            decTotImponibileRitA = dstDocumentiDett.Tables(0).Rows(index)("TotaleImponibile")

            ' A missing flag is written back into the dataset row as False, so the comparison with
            ' True below never meets DBNull, which cannot be converted to Boolean.
            If dstDocumentiDett.Tables(0).Rows(index)("CalcRitAcconto") Is System.DBNull.Value Then
                dstDocumentiDett.Tables(0).Rows(index)("CalcRitAcconto") = False
            End If

            ' Example: lines with taxable 300 (flagged), 200 (not flagged) and 500 (flagged) leave
            ' decRitAliq at 800.
            If dstDocumentiDett.Tables(0).Rows(index)("CalcRitAcconto") = True Then
                decRitAliq = decRitAliq + decTotImponibileRitA
            End If
        Next
        '***


        '---CASO PIU' AZIENDE
        Dim strDatiAzienda As String = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocNotaCredito)

        ' Recipient and delivery address come back as ready-made text blocks for the header.
        Dim strDestinatario As String = RecuperaDestinatario(intIDDocNotaCredito)
        Dim strDestinazione As String = RecuperaDestinazione(intIDDocNotaCredito)
        Dim dstAzienda As DataSet = DSAziendaCorrente()
        Dim strDenominazioneAzienda As String 'Nome grande gruppo
        Dim strPathLogo As String
        ' If the company query returns several rows, each one overwrites the name and logo path,
        ' so the last row decides.
        For index = 0 To dstAzienda.Tables(0).Rows.Count - 1
            strDenominazioneAzienda = Trim(dstAzienda.Tables(0).Rows(index)("Denominazione"))

            ' In "Locale" mode the logo path comes from RecuperPathLogo. In "NoCopia" mode it is
            ' read from the company row's PathFileLogo column. Any other mode leaves strPathLogo
            ' unassigned.
            If _tipologiaPathLogo() = "Locale" Then
                strPathLogo = RecuperPathLogo()

            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                ' Convert.ToString turns DBNull into an empty string, so a company with no logo
                ' path ends up with empty text here.
                If Convert.ToString(dstAzienda.Tables(0).Rows(index)("PathFileLogo")).Trim Is Nothing Then
                    strPathLogo = ""
                Else
                    strPathLogo = Convert.ToString(dstAzienda.Tables(0).Rows(index)("PathFileLogo")).Trim
                End If
            End If
        Next

        ' The notes are declared here so that the demo block below can fill them. The document
        ' loop later reads them from the row and applies the demo text again.
        Dim strNoteGeneriche As String, strNotePiè As String

        '******VERSIONE DEMO
        If VariabiliGlobali.verDemoLimitIns Then
            ' Demo mode replaces the company name and header block with sample text, after the
            ' real values have been loaded.
            strDenominazioneAzienda = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & vbNewLine &
                 "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            strNotePiè = "AZIENDA DI PROVA - versione di valutazione"
        End If
        '***********

        If strScadenzeVar1 = vbNullString OrElse strScadenzeVar1 = Nothing Then strScadenzeVar1 = ""
        If strScadenze = vbNullString OrElse strScadenze = Nothing Then strScadenze = ""

        ' ReportViewer expects each name added here to match a parameter declared in the report
        ' definition.
        Dim _param As New List(Of ReportParameter)
        _param.Add(New ReportParameter("par_PathFileLogo", strPathLogo))
        ' Both decimal counts are sent as parameters so the report's own expressions can format
        ' prices and totals with the same precision used above.
        _param.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        _param.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))
        _param.Add(New ReportParameter("par_Denominazione", Trim(strDenominazioneAzienda)))
        _param.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        _param.Add(New ReportParameter("par_Destinatario", Trim(strDestinatario)))
        _param.Add(New ReportParameter("par_Destinazione", Trim(strDestinazione)))
        _param.Add(New ReportParameter("par_SommaImponibile", strSommaImponibile))
        _param.Add(New ReportParameter("par_SommaImposta", strSommaImposta))
        _param.Add(New ReportParameter("par_iva", strIVA))
        _param.Add(New ReportParameter("par_DescrizioneIVA", strDescrizioneIVA))
        _param.Add(New ReportParameter("par_Scadenze", strScadenzeVar1))
        _param.Add(New ReportParameter("par_Scadenze2", strScadenzeVar2))
        _param.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))

        Dim dstDocumento = DSTabDocumenti(intIDDocNotaCredito)

        Dim strNumDocumento As String, strDataDoc As String, strTotImponibileNC As String, strTotIVANC As String, strTotIvatoNC As String
        Dim strCausaleTrasporto As String, strSpedizioneMezzo As String, strVettore As String, strPorto As String
        Dim strColliAspetto As String, strPeso As String, strColliNum As String, strDataTrasporto As String, strOraTrasporto As String
        Dim bitViewNotaIvaDifferita As Boolean
        Dim strMsgRitAcconto As String

        ' Every row of the document table adds its own set of parameters, so a second row would
        ' add the same parameter names again.
        For index = 0 To dstDocumento.Tables(0).Rows.Count - 1
            If dstDocumento.Tables(0).Rows(index)("IvaSospesa") Is System.DBNull.Value Then
                bitViewNotaIvaDifferita = False
            Else
                bitViewNotaIvaDifferita = Convert.ToBoolean(dstDocumento.Tables(0).Rows(index)("IvaSospesa"))
            End If

            _param.Add(New ReportParameter("par_visNotaIvaDifferita", bitViewNotaIvaDifferita))

            Dim strModPag As String = Nothing
            If dstDocumento.Tables(0).Rows(index)("ModalitàPagamento") Is System.DBNull.Value Then
                strModPag = ""
            Else
                strModPag = Trim(dstDocumento.Tables(0).Rows(index)("ModalitàPagamento"))
            End If

            Dim strDescSpesa As String = Nothing
            If dstDocumento.Tables(0).Rows(index)("DescrizioneSpesa") Is System.DBNull.Value Then
                strDescSpesa = ""
            Else
                strDescSpesa = Trim(dstDocumento.Tables(0).Rows(index)("DescrizioneSpesa"))
            End If

            Dim strPrezzoSpesa As String = Nothing
            If dstDocumento.Tables(0).Rows(index)("PrezzoSpesa") Is System.DBNull.Value Then
                strPrezzoSpesa = ""
            Else
                strPrezzoSpesa = Trim(dstDocumento.Tables(0).Rows(index)("PrezzoSpesa"))
            End If

            Dim strAliqIvaSpesa As String = Nothing
            If dstDocumento.Tables(0).Rows(index)("AliqIVASpesa") Is System.DBNull.Value Then
                strAliqIvaSpesa = ""
            Else
                strAliqIvaSpesa = Trim(dstDocumento.Tables(0).Rows(index)("AliqIVASpesa"))
            End If

            ' Assigning Nothing to an Integer gives 0, which stays the value when the document has
            ' no IDDestinazione.
            Dim strAppIDDestinazione As Integer = Nothing
            If dstDocumento.Tables(0).Rows(index)("IDDestinazione") IsNot System.DBNull.Value Then
                strAppIDDestinazione = dstDocumento.Tables(0).Rows(index)("IDDestinazione")
            End If

            ' A discount of 10 becomes "10%", while a missing discount becomes "0" with no percent
            ' sign.
            Dim strSconto As String = Nothing
            If dstDocumento.Tables(0).Rows(index)("Sconto") Is System.DBNull.Value Then
                strSconto = "0"
            Else
                strSconto = dstDocumento.Tables(0).Rows(index)("Sconto") & "%"
            End If

            '--- RIT ACCONTO
            Dim strPercSuImponRitAcc As Single
            ' When no share is stored, withholding tax is taken on 100% of the taxable base.
            If dstDocumento.Tables(0).Rows(index)("percSuImponRitAcc") Is System.DBNull.Value Then
                strPercSuImponRitAcc = 100
            Else
                strPercSuImponRitAcc = dstDocumento.Tables(0).Rows(index)("percSuImponRitAcc")
            End If

            Dim strPercRitAcconto As Single
            If dstDocumento.Tables(0).Rows(index)("percRitAcconto") Is System.DBNull.Value Then
                strPercRitAcconto = 0
            Else
                strPercRitAcconto = dstDocumento.Tables(0).Rows(index)("percRitAcconto")
            End If

            ' With a rate of 0 only the bare label is printed. Example: rate 20, share 50 and
            ' decRitAliq 800 give "Rit.Acconto (20%)", then a new line with "sul 50 % di 800.00",
            ' using the culture's separators.
            If strPercRitAcconto = 0 Then
                strMsgRitAcconto = "Rit.Acconto "
            Else
                Dim strRitAliq As String = String.Format("{0:N}", decRitAliq)
                strMsgRitAcconto = "Rit.Acconto " & "(" & strPercRitAcconto & "%)" & vbCrLf &
                                       "sul " & strPercSuImponRitAcc & " % di " & strRitAliq
            End If

            Dim strRitAcconto As String
            If dstDocumento.Tables(0).Rows(index)("RitAcconto") Is System.DBNull.Value Then
                strRitAcconto = ""
            Else
                strRitAcconto = dstDocumento.Tables(0).Rows(index)("RitAcconto")
            End If

            ' Like the notes and the document date below, a null NettoAPagare is left as Nothing,
            ' not turned into an empty string.
            Dim strNettoAPagare As String
            If dstDocumento.Tables(0).Rows(index)("NettoAPagare") Is System.DBNull.Value Then
                strNettoAPagare = Nothing
            Else
                strNettoAPagare = dstDocumento.Tables(0).Rows(index)("NettoAPagare")
            End If

            If dstDocumento.Tables(0).Rows(index)("NoteGeneriche") Is System.DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = dstDocumento.Tables(0).Rows(index)("NoteGeneriche")
            End If
            If dstDocumento.Tables(0).Rows(index)("NotePieDiPagina") Is System.DBNull.Value Then
                strNotePiè = Nothing
            Else
                strNotePiè = dstDocumento.Tables(0).Rows(index)("NotePieDiPagina")
            End If

            If dstDocumento.Tables(0).Rows(index)("DataDocumento") Is System.DBNull.Value Then
                strDataDoc = Nothing
            Else
                strDataDoc = dstDocumento.Tables(0).Rows(index)("DataDocumento")
            End If

            ' Number and totals have no DBNull check, so the document row must contain values for
            ' them. The transport columns go through Convert.ToString, so a null one gives "".
            strNumDocumento = dstDocumento.Tables(0).Rows(index)("Numerazione")

            strTotImponibileNC = dstDocumento.Tables(0).Rows(index)("TotaleImponibile")
            strTotIVANC = dstDocumento.Tables(0).Rows(index)("TotaleIVA")
            strTotIvatoNC = dstDocumento.Tables(0).Rows(index)("TotaleIvato")

            strCausaleTrasporto = Convert.ToString(dstDocumento.Tables(0).Rows(index)("CausaleTrasporto"))
            strSpedizioneMezzo = Convert.ToString(dstDocumento.Tables(0).Rows(index)("SpedizioneMezzo"))
            strVettore = Convert.ToString(dstDocumento.Tables(0).Rows(index)("Vettore"))
            strPorto = Convert.ToString(dstDocumento.Tables(0).Rows(index)("Porto"))
            strColliAspetto = Convert.ToString(dstDocumento.Tables(0).Rows(index)("ColliAspetto"))
            strPeso = Trim(Convert.ToString(dstDocumento.Tables(0).Rows(index)("Peso")))
            strColliNum = Trim(Convert.ToString(dstDocumento.Tables(0).Rows(index)("ColliNum")))

            ' The transport date and time are assigned only when present, so otherwise they keep
            ' their earlier value.
            If dstDocumento.Tables(0).Rows(index)("DataTrasporto") IsNot System.DBNull.Value Then strDataTrasporto = dstDocumento.Tables(0).Rows(index)("DataTrasporto")
            If dstDocumento.Tables(0).Rows(index)("OraTrasporto") IsNot System.DBNull.Value Then strOraTrasporto = dstDocumento.Tables(0).Rows(index)("OraTrasporto")


            ' Trim on Nothing returns an empty string, so a missing document date is sent to the
            ' report as empty text.
            _param.Add(New ReportParameter("par_DataDoc", Trim(strDataDoc)))
            _param.Add(New ReportParameter("par_NumDocumento", Trim(strNumDocumento)))
            _param.Add(New ReportParameter("valTotImponibile", strTotImponibileNC))
            _param.Add(New ReportParameter("valTotIVA", strTotIVANC))
            _param.Add(New ReportParameter("valTotIvato", strTotIvatoNC))
            _param.Add(New ReportParameter("par_ModalitàPagamento", strModPag))
            _param.Add(New ReportParameter("par_DescrizioneSpesa", strDescSpesa))
            _param.Add(New ReportParameter("par_PrezzoSpesa", strPrezzoSpesa))
            _param.Add(New ReportParameter("par_AliqIvaSpesa", strAliqIvaSpesa))

            ' The withholding rate is sent as text, for example 20 becomes "20", or "0" when none
            ' is stored.
            _param.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(strPercRitAcconto)))
            _param.Add(New ReportParameter("par_RitAcconto", strRitAcconto))
            _param.Add(New ReportParameter("par_NettoAPagare", strNettoAPagare))
            _param.Add(New ReportParameter("par_MsgRitAcconto", strMsgRitAcconto))
            _param.Add(New ReportParameter("par_Sconto", strSconto))

            '******VERSIONE DEMO
            If VariabiliGlobali.verDemoLimitIns Then
                ' The sample notes are set again here because reading the document row above has
                ' just overwritten the ones set earlier in demo mode.
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strNotePiè = "AZIENDA DI PROVA - versione di valutazione"
            End If
            '***********
            _param.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            _param.Add(New ReportParameter("par_NotePieDiPagina", strNotePiè))

        Next

        ' The function declares no return type, so the list is returned typed as Object.
        Return _param

    End Function

#End Region

End Module
