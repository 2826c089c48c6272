Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.Web
Imports Newtonsoft.Json
Imports System.Web.UI
Partial Module ModuloFunzioniStampe


#Region "Stampa Fattura"

    ''' <summary>
    ''' Returns the filled List(Of ReportParameter), typed as Object because no return type is
    ''' declared, so callers must cast it before handing it to the report. bitStampaPrzIvati only
    ''' travels through as the par_PrzIvati parameter; nothing else here changes with it. The
    ''' document ID drives every query: VAT groups, instalments, detail rows, company, recipient,
    ''' destination and the header row.
    ''' </summary>
    Public Function Parametri_StampaIntervento(intIDDocIntervento As Integer, _
                                         bitStampaPrzIvati As Boolean)
        Dim rsTotale As DataSet
        Dim dbTotImponibile As Decimal
        Dim dbTotImposta As Decimal
        Dim dbIVAPercent As Decimal
        Dim stringadatiazienda As String
        Dim stringaLogoAziendaPath As String
        Dim strModalitàPagamento As String
        Dim strDescrizioneSpesa As String
        Dim strPrezzoSpesa As String
        Dim strAliqIvaSpesa As String
        Dim strScontoSpesa As String
        Dim strNoteGeneriche As String
        Dim strNotePiePag As String
        Dim strDataDocumento As String
        Dim strnumerazione As String
        Dim varImponibile As String
        Dim varIVA As String
        Dim varIvato As String
        Dim dsIDAziendaCorrente As DataSet
        Dim strStringaTotali As String
        Dim strStringaAliquote As String
        Dim strStringaImposta As String
        Dim rsDocIntervento As DataSet
        Dim strDenominazioneAzienda As String
        Dim strDenominazioneDestinatario As String
        Dim strDenominazioneDestinazione As String
        Dim intIDDestinazione As Integer
        Dim strVarScontoGlobale As String
        Dim intTotArticoli As Integer
        Dim strStringaPagamenti As String
        Dim rsTabPagamenti As DataSet
        Dim strDescrizioneCodiceIva As String
        Dim strFormattazioneNumeroRata As String
        Dim strDescrColorModulo As String

        ' Each row of this DataSet is one VAT group. The loop below turns its columns into four
        ' parallel newline-separated strings, so line n of par_SommaImponibile, par_SommaImposta,
        ' par_iva and par_DescrizioneIVA always describes the same group.
        rsTotale = SQL_DSSommaAliquotaIVA(intIDDocIntervento)


        For intNumRighe = 0 To rsTotale.Tables(0).Rows.Count - 1
            dbTotImponibile = CDec(rsTotale.Tables(0).Rows(intNumRighe).Item("TotaleImponibile"))
            ' The first argument is a String, which ignores the N3 specifier, so it only passes
            ' the running text through (Nothing becomes ""). The second adds the new amount with
            ' group separators and three decimals in the current culture. Example: groups of
            ' 1234.5 and 50 give "1,234.500" CRLF "50.000" CRLF, with separators per culture.
            strStringaTotali = String.Format("{0:N3}", strStringaTotali) & String.Format("{0:N3}", dbTotImponibile) & vbCrLf

            dbTotImposta = CDec(rsTotale.Tables(0).Rows(intNumRighe).Item("TotaleImposta"))
            ' Built the same way as the taxable string, so the tax amounts line up row for row
            ' with it.
            strStringaImposta = String.Format("{0:N3}", strStringaImposta) & String.Format("{0:N3}", dbTotImposta) & vbCrLf

            dbIVAPercent = CDec(rsTotale.Tables(0).Rows(intNumRighe).Item("AliquotaIVA"))
            ' The N specifier with no precision uses the culture's default decimal count, so a
            ' rate of 22 usually prints as "22.00".
            strStringaAliquote = String.Format("{0:N}", strStringaAliquote) & String.Format("{0:N}", dbIVAPercent) & vbCrLf


            ' The description is looked up per row and appended unformatted. A Nothing accumulator
            ' concatenates as empty, so the first pass needs no seed.
            Dim strDescrCodIva As String = SQL_RicavaDescrIva(rsTotale.Tables(0).Rows(intNumRighe).Item("IDCodiceIva"))
            strDescrizioneCodiceIva = strDescrizioneCodiceIva & strDescrCodIva & vbCrLf
        Next


        ' The pattern returned here is used as a VB Format string for each instalment amount
        ' below, so amounts follow the configured currency type.
        strFormattazioneNumeroRata = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, Mod_CreaFileConfig._TipoValuta)


        'RECUPERO GLI IMPORTI DELLE EVENTUALI RATE PER LE SCEDENZE DI PAGAMENTO
        rsTabPagamenti = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocIntervento & "'", "DataScadenzaRata")
        ' Rows arrive ordered by due date. Each one becomes "date, six spaces, amount, CRLF",
        ' followed by 19 spaces that indent the next line. When at least one instalment exists,
        ' the string always ends with those 19 spaces. With none it stays Nothing until the check
        ' further down.
        For intNumRighe = 0 To rsTabPagamenti.Tables(0).Rows.Count - 1
            Dim DataScadenzaRata As String = rsTabPagamenti.Tables(0).Rows(intNumRighe).Item("DataScadenzaRata")
            ' The amount is held as Decimal before formatting, so Format receives the value after
            ' conversion to that type.
            Dim dbImportoRata As Decimal = CDec(rsTabPagamenti.Tables(0).Rows(intNumRighe).Item("ImportoRata"))
            strStringaPagamenti = strStringaPagamenti & DataScadenzaRata & Space(6) & _
                                  Format(dbImportoRata, strFormattazioneNumeroRata) & vbCrLf & _
                                  Space(19)
        Next


        ' Detail rows of the document. Each row's TotaleImponibile is summed into dbTotRitAcconto
        ' only when its CalcRitAcconto flag is true.
        rsDocIntervento = DSTabDocumenti_Dettaglio(intIDDocIntervento, False)

        Dim dbTotImponibileCalcRitAcconto As Single
        Dim dbTotRitAcconto As Single
        For intNumRighe = 0 To rsDocIntervento.Tables(0).Rows.Count - 1
            dbTotImponibileCalcRitAcconto = rsDocIntervento.Tables(0).Rows(intNumRighe).Item("TotaleImponibile")
            ' A DBNull flag is overwritten with False in this in-memory DataSet first, because the
            ' late-bound comparison with True on the next test cannot convert DBNull and would
            ' throw.
            If rsDocIntervento.Tables(0).Rows(intNumRighe).Item("CalcRitAcconto") Is System.DBNull.Value Then
                rsDocIntervento.Tables(0).Rows(intNumRighe).Item("CalcRitAcconto") = False
            End If
            If rsDocIntervento.Tables(0).Rows(intNumRighe).Item("CalcRitAcconto") = True Then
                dbTotRitAcconto = dbTotRitAcconto + dbTotImponibileCalcRitAcconto
            End If
        Next

        ' Header text for the company, the recipient and the destination comes from helpers keyed
        ' on the current company and the document. They are trimmed later, when the parameters are
        ' built.
        stringadatiazienda = RecuperaDatiAzienda(VariabiliGlobali.intIDAziendaCorrente, intIDDocIntervento)
        strDenominazioneDestinatario = RecuperaDestinatario(intIDDocIntervento)
        strDenominazioneDestinazione = RecuperaDestinazione(intIDDocIntervento)

        ' RECUPERO I DATI DELL'AZIENDA CHE ESEGUE L'ATTIVITA' E IL NOME INIZIATIVA
        dsIDAziendaCorrente = ModSQL_TabAZIENDA.DSAziendaCorrente
        ' With several company rows the last one wins for both the name and the logo path.
        For i = 0 To dsIDAziendaCorrente.Tables(0).Rows.Count - 1
            strDenominazioneAzienda = Trim(dsIDAziendaCorrente.Tables(0).Rows(i).Item("Denominazione"))

            ' "Locale" takes the logo from the application's archive folder, or "" if the file is
            ' missing. "NoCopia" uses the path stored on the company row, where Convert.ToString
            ' turns DBNull into an empty string. Any other setting leaves the path Nothing.
            If Mod_CreaFileConfig._tipologiaPathLogo = "Locale" Then

                stringaLogoAziendaPath = RecuperPathLogo()

            ElseIf Mod_CreaFileConfig._tipologiaPathLogo = "NoCopia" Then

                If Convert.ToString(dsIDAziendaCorrente.Tables(0).Rows(i).Item("PathFileLogo")).Trim Is Nothing Then
                    stringaLogoAziendaPath = ""
                Else
                    stringaLogoAziendaPath = Convert.ToString(dsIDAziendaCorrente.Tables(0).Rows(i).Item("PathFileLogo")).Trim
                End If
            End If
        Next

        ' In the evaluation build the company name and data lines are replaced with fixed
        ' placeholder text, whatever the database holds.
        If verDemoLimitIns = True Then
            stringadatiazienda = "AZIENDA DI PROVA - versione di valutazione"
            stringadatiazienda = "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strDenominazioneAzienda = "AZIENDA DI PROVA - versione di valutazione"
        End If

        If strStringaPagamenti = Nothing Then
            strStringaPagamenti = ""
        End If
        If strDescrColorModulo = Nothing Then
            strDescrColorModulo = ""
        End If



        ' Each name must match a parameter defined in the report that receives this list, because
        ' Report Viewer rejects unknown names when parameters are set. Values are strings, so
        ' non-string arguments go through implicit conversion.
        Dim rp As New List(Of ReportParameter)
        rp.Add(New ReportParameter("par_PathFileLogo", stringaLogoAziendaPath))
        ' Decimal-count settings for prices and document totals, converted to text for the report.
        rp.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz))
        rp.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc))
        rp.Add(New ReportParameter("par_Denominazione", Trim(strDenominazioneAzienda)))
        rp.Add(New ReportParameter("par_DatiAzienda", Trim(stringadatiazienda)))
        rp.Add(New ReportParameter("par_Destinatario", Trim(strDenominazioneDestinatario)))
        rp.Add(New ReportParameter("par_Destinazione", Trim(strDenominazioneDestinazione)))
        rp.Add(New ReportParameter("par_SommaImponibile", strStringaTotali))
        rp.Add(New ReportParameter("par_SommaImposta", strStringaImposta))
        rp.Add(New ReportParameter("par_iva", strStringaAliquote))
        rp.Add(New ReportParameter("par_DescrizioneIVA", strDescrizioneCodiceIva))
        ' The Boolean reaches the report as the text "True" or "False".
        rp.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))


        Dim rsTabDoc As DataSet
        ' The document header rows. Every pass of the loop adds a complete parameter set, so the
        ' sheet expects exactly one header row per document ID.
        rsTabDoc = DSTabDocumenti(intIDDocIntervento)

        For intNumRighe = 0 To rsTabDoc.Tables(0).Rows.Count - 1

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("ModalitàPagamento") Is System.DBNull.Value Then
                strModalitàPagamento = ""
            Else
                strModalitàPagamento = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("ModalitàPagamento"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("DescrizioneSpesa") Is System.DBNull.Value Then
                strDescrizioneSpesa = ""
            Else
                strDescrizioneSpesa = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("DescrizioneSpesa"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("PrezzoSpesa") Is System.DBNull.Value Then
                strPrezzoSpesa = ""
            Else
                strPrezzoSpesa = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("PrezzoSpesa"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("AliqIVASpesa") Is System.DBNull.Value Then
                strAliqIvaSpesa = ""
            Else
                strAliqIvaSpesa = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("AliqIVASpesa"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("IDDestinazione") Is System.DBNull.Value Then
            Else
                intIDDestinazione = rsTabDoc.Tables(0).Rows(intNumRighe).Item("IDDestinazione")
            End If

            ' A missing discount prints as "0" with no percent sign. A stored 10 prints as "10%".
            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("Sconto") Is System.DBNull.Value Then
                strVarScontoGlobale = "0"
            Else
                strVarScontoGlobale = rsTabDoc.Tables(0).Rows(intNumRighe).Item("Sconto") & "%"
            End If

            ' Null notes stay Nothing and reach the report as a null parameter value, unlike the
            ' other text fields, which fall back to "".
            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("NoteGeneriche") Is System.DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = rsTabDoc.Tables(0).Rows(intNumRighe).Item("NoteGeneriche")
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("NotePieDiPagina") Is System.DBNull.Value Then
                strNotePiePag = Nothing
            Else
                strNotePiePag = rsTabDoc.Tables(0).Rows(intNumRighe).Item("NotePieDiPagina")
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataDocumento") Is System.DBNull.Value Then
                strDataDocumento = Nothing
            Else
                ' The conversion to String uses the current culture. A date with a midnight time
                ' part converts to the short date only.
                strDataDocumento = rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataDocumento")
            End If

            ' These four columns are assigned with no DBNull check, so a null in any of them
            ' throws InvalidCastException. Amounts are converted without a format pattern, so
            ' 1234.5 becomes "1234.5" or "1234,5" depending on culture.
            strnumerazione = rsTabDoc.Tables(0).Rows(intNumRighe).Item("Numerazione")
            varImponibile = rsTabDoc.Tables(0).Rows(intNumRighe).Item("TotaleImponibile")
            varIVA = rsTabDoc.Tables(0).Rows(intNumRighe).Item("TotaleIVA")
            varIvato = rsTabDoc.Tables(0).Rows(intNumRighe).Item("TotaleIvato")

            ' VB's Trim returns "" for Nothing, so a missing document date becomes an empty
            ' parameter value.
            rp.Add(New ReportParameter("par_DataDoc", Trim(strDataDocumento)))
            rp.Add(New ReportParameter("par_NumDocumento", Trim(strnumerazione)))

            rp.Add(New ReportParameter("valTotImponibile", varImponibile))
            rp.Add(New ReportParameter("valTotIVA", varIVA))
            rp.Add(New ReportParameter("valTotIvato", varIvato))

            rp.Add(New ReportParameter("par_ModalitàPagamento", strModalitàPagamento))

            rp.Add(New ReportParameter("par_DescrizioneSpesa", strDescrizioneSpesa))
            rp.Add(New ReportParameter("par_PrezzoSpesa", strPrezzoSpesa))
            rp.Add(New ReportParameter("par_AliqIvaSpesa", strAliqIvaSpesa))
            rp.Add(New ReportParameter("par_Sconto", strVarScontoGlobale))

            rp.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            rp.Add(New ReportParameter("par_NotePieDiPagina", strNotePiePag))


            ' Vehicle fields are trimmed with no DBNull check, so make, model, plate, chassis and
            ' kilometres must all be present or the conversion throws.
            Dim par_Marca As String = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("Marca"))
            Dim par_ModelloVeicolo As String = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("ModelloAutomezzo"))
            Dim par_Targa As String = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("Targa"))
            Dim par_Telaio As String = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("Telaio"))
            Dim par_KmPercorsi As String = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("KmPercorsi"))


            Dim par_ResponsabileTecnico As String
            ' From here on each optional job field (technician, delivery time, entry date, fault,
            ' work done, status, delivery date) falls back to "" when null, so the report always
            ' receives text.
            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("ResponsabileTecnico") Is System.DBNull.Value Then
                par_ResponsabileTecnico = ""
            Else
                par_ResponsabileTecnico = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("ResponsabileTecnico"))
            End If


            Dim par_DifettoRiscontrato As String
            Dim par_InterventoEseguito As String
            Dim par_StatoLavoro As String
            Dim par_DataConsegna As String
            Dim par_OraConsegna As String


            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("OraConsegna") Is System.DBNull.Value Then
                par_OraConsegna = ""
            Else
                par_OraConsegna = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("OraConsegna"))
            End If

            Dim par_DataIngresso As String
            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataIngresso") Is System.DBNull.Value Then
                par_DataIngresso = ""
            Else
                par_DataIngresso = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataIngresso"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("DifettoRiscontrato") Is System.DBNull.Value Then
                par_DifettoRiscontrato = ""
            Else
                par_DifettoRiscontrato = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("DifettoRiscontrato"))
            End If


            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("InterventoEseguito") Is System.DBNull.Value Then
                par_InterventoEseguito = ""
            Else
                par_InterventoEseguito = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("InterventoEseguito"))
            End If

            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("StatoLavoro") Is System.DBNull.Value Then
                par_StatoLavoro = ""
            Else
                par_StatoLavoro = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("StatoLavoro"))
            End If


            If rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataConsegna") Is System.DBNull.Value Then
                par_DataConsegna = ""
            Else
                par_DataConsegna = Trim(rsTabDoc.Tables(0).Rows(intNumRighe).Item("DataConsegna"))
            End If

            rp.Add(New ReportParameter("par_Marca", par_Marca))
            rp.Add(New ReportParameter("par_ModelloVeicolo", par_ModelloVeicolo))
            rp.Add(New ReportParameter("par_Targa", par_Targa))
            rp.Add(New ReportParameter("par_Telaio", par_Telaio))
            rp.Add(New ReportParameter("par_KmPercorsi", par_KmPercorsi))
            rp.Add(New ReportParameter("par_ResponsabileTecnico", par_ResponsabileTecnico))
            rp.Add(New ReportParameter("par_DifettoRiscontrato", par_DifettoRiscontrato))
            rp.Add(New ReportParameter("par_InterventoEseguito", par_InterventoEseguito))
            rp.Add(New ReportParameter("par_StatoLavoro", par_StatoLavoro))
            rp.Add(New ReportParameter("par_DataConsegna", par_DataConsegna))
            rp.Add(New ReportParameter("par_OraConsegna", par_OraConsegna))
            rp.Add(New ReportParameter("par_DataIngresso", par_DataIngresso))

        Next

        ' Every parameter added above goes back to the caller in one list. If the header query
        ' returned no rows, the list holds only the company, totals and VAT parameters.
        Return rp

    End Function

#End Region


    ''' <summary>
    ''' Builds one text line for the carrier from the transport sheet of the document. With several
    ''' rows the last one wins. With none it returns Nothing. Example: name X, VAT number 123, phone
    ''' 456, address A, town T, postcode 00100, province AB give "X - P.Iva: 123 - N.Tel: 456 -  - A
    ''' - T 00100 (AB)".
    ''' </summary>
    Public Function RecuperaDatiDelvettore(intIDDoc As Integer) As String
        Dim strDatiVettore As String
        Dim strRagSoc As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim strTelefono As String
        Dim strPartitaIva As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            ' Name, address, town and postcode are assigned straight from the row, so a DBNull in
            ' any of them throws during conversion to String.
            strRagSoc = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("RagSocVettore")
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoVettore")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneVettore")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapVettore")
            ' OrElse is required: the DBNull test must short-circuit, because comparing DBNull
            ' with "" would throw. A null or empty province leaves strProvincia Nothing, which
            ' concatenates as empty and leaves a trailing space after the postcode.
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrVettore") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrVettore") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrVettore")) & ")"
            End If
            ' The phone is prefixed but not trimmed, unlike the VAT number on the next line.
            strTelefono = "N.Tel: " & dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("TelVettore")
            strPartitaIva = "P.Iva: " & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PivaVettore"))
            ' The empty " -  - " segment is literal text, so every party line built in this module
            ' keeps the same field positions.
            strDatiVettore = strRagSoc & " - " & strPartitaIva & " - " & strTelefono & " -  - " & strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiVettore
    End Function


    ''' <summary>
    ''' Same layout and null rules as the carrier line, read from the client columns of the same
    ''' transport sheet.
    ''' </summary>
    Public Function RecuperaDatiDelCommmittente(intIDDoc As Integer) As String
        Dim strDatiCommittente As String
        Dim strRagSoc As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim strTelefono As String
        Dim strPartitaIva As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strRagSoc = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("RagSocCommittente")
            strPartitaIva = "P.Iva: " & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PivaCommittente"))
            strTelefono = "N.Tel: " & dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("TelCommittente")
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoCommittente")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneCommittente")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapCommittente")
            ' Same short-circuit province test as for the carrier, on the client's province
            ' column.
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCommittente") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCommittente") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCommittente")) & ")"
            End If
            strDatiCommittente = strRagSoc & " - " & strPartitaIva & " - " & strTelefono & " -  - " & strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiCommittente
    End Function


    ''' <summary>
    ''' Same layout and null rules, read from the loader columns.
    ''' </summary>
    Public Function RecuperaDatiDelCaricatore(intIDDoc As Integer) As String
        Dim strDatiCaricatore As String
        Dim strRagSoc As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim strTelefono As String
        Dim strPartitaIva As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strRagSoc = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("RagSocCaricatore")
            strPartitaIva = "P.Iva: " & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PivaCaricatore"))
            strTelefono = "N.Tel: " & dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("TelCaricatore")
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoCaricatore")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneCaricatore")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapCaricatore")
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCaricatore") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCaricatore") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrCaricatore")) & ")"
            End If
            strDatiCaricatore = strRagSoc & " - " & strPartitaIva & " - " & strTelefono & " -  - " & strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiCaricatore
    End Function


    ''' <summary>
    ''' Same layout and null rules, read from the owner columns.
    ''' </summary>
    Public Function RecuperaDatiDelProprietario(intIDDoc As Integer) As String
        Dim strDatiProprietario As String
        Dim strRagSoc As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim strTelefono As String
        Dim strPartitaIva As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strRagSoc = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("RagSocProprietario")
            strPartitaIva = "P.Iva: " & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PivaProprietario"))
            strTelefono = "N.Tel: " & dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("TelProprietario")
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoProprietario")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneProprietario")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapProprietario")
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrProprietario") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrProprietario") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrProprietario")) & ")"
            End If
            strDatiProprietario = strRagSoc & " - " & strPartitaIva & " - " & strTelefono & " -  - " & strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiProprietario
    End Function


    ''' <summary>
    ''' Loading place as "address - town postcode (province)", with no name, VAT number or phone.
    ''' The last row wins, and with no rows it returns Nothing.
    ''' </summary>
    Public Function RecuperaDatiLuogoDiCarico(intIDDoc As Integer) As String
        Dim strDatiLuogoCarico As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoLuogocarico")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneLuogoCarico")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapLuogoCarico")
            ' Null or empty province gives no brackets and a trailing space, as in the party
            ' lines.
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogocarico") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogocarico") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogocarico")) & ")"
            End If
            strDatiLuogoCarico = strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiLuogoCarico
    End Function


    ''' <summary>
    ''' Unloading place, built exactly like the loading place from the unloading columns.
    ''' </summary>
    Public Function RecuperaDatiLuogoDiScarico(intIDDoc As Integer) As String
        Dim strDatiLuogoScarico As String
        Dim strIndirizzo As String
        Dim strComune As String
        Dim strCap As String
        Dim strProvincia As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strIndirizzo = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("IndirizzoLuogoScarico")
            strComune = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("ComuneLuogoScarico")
            strCap = dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("CapLuogoScarico")
            If dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogoScarico") Is System.DBNull.Value OrElse dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogoScarico") = "" Then
                strProvincia = Nothing
            Else
                strProvincia = "(" & Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("PrLuogoScarico")) & ")"
            End If
            strDatiLuogoScarico = strIndirizzo & " - " & strComune & " " & strCap & " " & strProvincia
        Next

        Return strDatiLuogoScarico
    End Function


    ''' <summary>
    ''' Returns the trimmed name of the person who filled in the transport sheet. The last row wins,
    ''' Nothing when there are no rows, and a DBNull value throws during conversion.
    ''' </summary>
    Public Function RecuperaDatiCompilatore(intIDDoc As Integer) As String
        Dim strNominativoCompilatore As String
        Dim dsSkTrasporto As DataSet = MosSQL_tabelle.SQL_DSTab_SkTrasporto(intIDDoc)

        For intNumRighe = 0 To dsSkTrasporto.Tables(0).Rows.Count - 1
            strNominativoCompilatore = Trim(dsSkTrasporto.Tables(0).Rows(intNumRighe).Item("NominativoCompilatore"))
        Next

        Return strNominativoCompilatore
    End Function


    ''' <summary>
    ''' Used by the intervention sheet when the logo path setting is "Locale". Callers get either an
    ''' existing file path or "", never a path to a missing file.
    ''' </summary>
    Public Function RecuperPathLogo() As String
        Dim strPathLogo As String
        Dim strNomeFileLogo As String = Trim(Mod_CreaFileConfig._nomeFileLogo)

        ' The path is the application folder, then the configured archive folder, then the fixed
        ' subfolder ImmagineLogo, then the trimmed file name. Example: C:\App, Archivio and
        ' logo.png give C:\App\Archivio\ImmagineLogo\logo.png.
        strPathLogo = My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\ImmagineLogo\" & strNomeFileLogo
        ' File.Exists returns False for a missing file or a directory, so either case yields "".
        If Not File.Exists(strPathLogo) Then
            strPathLogo = ""
            Return strPathLogo
        Else
            Return strPathLogo
        End If
    End Function


    End Module
