Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports Microsoft.Reporting.WinForms


Partial Module ModuloFunzioniStampe

    Public Function Parametri_StampaOrdineCliente(intIDDocOrdine As Integer, bitStampaPrzIvati As Boolean, bitNascondiIntestazStampa As Boolean, bitNascondiTotIvati As Boolean, strMOdelloReport As String)
        ' One row per VAT rate of the order, with TotaleImponibile, TotaleImposta, AliquotaIVA and
        ' IDCodiceIva columns.
        Dim RicavaTotaleImponibile As DataSet = ModSQL_AggDocumenti.SQL_DSSommaAliquotaIVA(intIDDocOrdine)
        Dim strImponibile As Decimal
        Dim strImposta As Decimal
        Dim DescrizioneIVA As String
        Dim strAliquotaIVA As Decimal
        Dim strRiferimentiOrdine As String
        Dim strSomma_Imponibile As String
        Dim strSomma_Imposta As String
        Dim strSomma_Iva As String
        Dim strDescrizioneIVA As String
        ' Builds four parallel texts, one line per VAT rate, each ending in vbCrLf and in the same
        ' row order. A rate of 22 and a rate of 10 give two lines in each text, so taxable amount,
        ' tax, rate and description line up in the report.
        For i As Integer = 0 To RicavaTotaleImponibile.Tables(0).Rows.Count - 1
            strImponibile = RicavaTotaleImponibile.Tables(0).Rows(i).Item("TotaleImponibile")
            ' The N format takes its decimal count from SQL_intNumDecTotDoc. With 2, a taxable
            ' amount of 1234.5 becomes 1,234.50 under the current culture's separators, and the
            ' new line is appended to the text built so far.
            strSomma_Imponibile = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strSomma_Imponibile) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strImponibile) & vbCrLf

            strImposta = RicavaTotaleImponibile.Tables(0).Rows(i).Item("TotaleImposta")
            strSomma_Imposta = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strSomma_Imposta) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", strImposta) & vbCrLf


            strAliquotaIVA = RicavaTotaleImponibile.Tables(0).Rows(i).Item("AliquotaIVA")
            ' Rates use plain N, which gives the culture's default number of decimals rather than
            ' the document-total setting.
            strSomma_Iva = String.Format("{0:N}", strSomma_Iva) & String.Format("{0:N}", strAliquotaIVA) & vbCrLf

            ' The description is looked up per row through its IVA code, so the description text
            ' has one line per rate as well.
            DescrizioneIVA = Mod_TabCodiciIva.SQL_RicavaDescrIva(RicavaTotaleImponibile.Tables(0).Rows(i).Item("IDCodiceIva"))
            strDescrizioneIVA += DescrizioneIVA & vbCrLf
        Next

        ' With no VAT rows the texts are still Nothing. A zero text is passed instead, so the
        ' report parameter never receives a null.
        If strSomma_Imponibile = Nothing Then
            strSomma_Imponibile = String.Format("{0:N3}", "0")
        End If
        If strSomma_Imposta = Nothing Then
            strSomma_Imposta = String.Format("{0:N3}", "0")
        End If

        If strSomma_Iva = Nothing Then
            strSomma_Iva = String.Format("{0:N}", "0")
        End If

        ' Currency pattern later handed to Format for each installment amount.
        Dim FormatoValuta As String = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, _TipoValuta)
        ' Ora inserisco i dati per le scadenze di pagamento
        Dim DSScadenzeRate As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDocOrdine & "'", "DataScadenzaRata")
        Dim strDataScadRata As String
        Dim strImportoRata As Decimal
        Dim strScadenzaRata As String
        Dim strImportiRata As String
        Dim intCount As Integer = 1
        Dim strImportoTotaleRata As String
        For i As Integer = 0 To DSScadenzeRate.Tables(0).Rows.Count - 1
            strDataScadRata = DSScadenzeRate.Tables(0).Rows(i).Item("DataScadenzaRata")
            strImportoRata = DSScadenzeRate.Tables(0).Rows(i).Item("ImportoRata")
            ' Installments 1 to 4 go into strImportiRata as "Scad. n: date", six spaces and the
            ' amount. From the fifth on they go into strImportoTotaleRata instead.
            If intCount <= 4 Then
                strImportiRata += "Scad. " & intCount & ": " & strDataScadRata & Space(6) & Format(strImportoRata, FormatoValuta) & vbCrLf
            Else
                strImportoTotaleRata += "Scad. " & intCount & ": " & strDataScadRata & Space(6) & Format(strImportoRata, FormatoValuta) & vbCrLf
            End If
            intCount += 1
        Next

        Dim DtsTabDocumenti_Dettaglio As DataSet = DSTabDocumenti_Dettaglio(intIDDocOrdine, False)
        Dim strImponibileRitAcc As Decimal
        Dim intImponibileRitAcc As Decimal
        ' Adds up TotaleImponibile of the detail lines flagged CalcRitAcconto. That sum is the
        ' base shown in the withholding-tax message.
        For k As Integer = 0 To DtsTabDocumenti_Dettaglio.Tables(0).Rows.Count - 1
            strImponibileRitAcc = DtsTabDocumenti_Dettaglio.Tables(0).Rows(k).Item("TotaleImponibile")

            ' A DBNull flag is written back into the DataSet row as False, so the comparison below
            ' never meets a null.
            If DtsTabDocumenti_Dettaglio.Tables(0).Rows(k).Item("CalcRitAcconto") Is DBNull.Value Then
                DtsTabDocumenti_Dettaglio.Tables(0).Rows(k).Item("CalcRitAcconto") = False
            End If

            If DtsTabDocumenti_Dettaglio.Tables(0).Rows(k).Item("CalcRitAcconto") = True Then
                intImponibileRitAcc += strImponibileRitAcc
            End If
        Next

        Dim strLogoPiePagina As String
        Dim strDatiAzienda As String = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocOrdine)
        Dim PathLogoAzienda As String
        Dim strDestinatario As String = RecuperaDestinatario(intIDDocOrdine)
        Dim strDestinazione As String = RecuperaDestinazione(intIDDocOrdine)
        Dim denominazioneAzienda As String
        Dim strNoteGeneriche As String
        Dim strNoteInCalcePagina_GruppoSpeseTrasporto As String

        ' When the company query returns several rows, the last row's name and logo win.
        Dim dtsAziendaCorrente As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente
        For y As Integer = 0 To dtsAziendaCorrente.Tables(0).Rows.Count - 1
            denominazioneAzienda = Trim(dtsAziendaCorrente.Tables(0).Rows(y).Item("Denominazione"))
            ' "Locale" takes the logo path from RecuperPathLogo, and "NoCopia" uses the
            ' PathFileLogo stored on the company row. Any other setting leaves PathLogoAzienda as
            ' Nothing.
            If _tipologiaPathLogo() = "Locale" Then
                PathLogoAzienda = RecuperPathLogo()

            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                If Convert.ToString(dtsAziendaCorrente.Tables(0).Rows(y).Item("PathFileLogo")).Trim Is Nothing Then
                    PathLogoAzienda = ""
                Else
                    PathLogoAzienda = Convert.ToString(dtsAziendaCorrente.Tables(0).Rows(y).Item("PathFileLogo")).Trim
                End If

            End If
        Next
        ' Demo mode overwrites name, company data and both notes with fixed evaluation text. The
        ' notes are reloaded from the document inside the loop below, so they are overwritten
        ' there again.
        If verDemoLimitIns Then
            denominazioneAzienda = "Software Demo"
            strDatiAzienda = "AZIENDA DI PROVA - versione di valutazione" & vbCrLf & "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
            strNoteInCalcePagina_GruppoSpeseTrasporto = "AZIENDA DI PROVA - versione di valutazione"
        End If

        If strImportiRata = Nothing Then
            strImportiRata = ""
        End If
        If strScadenzaRata = Nothing Then
            strScadenzaRata = ""
        End If

        Dim Parametri = New List(Of ReportParameter)()
        Dim strTipoDoc As String = _IntestStampeOrdiniVendita()
        Parametri.Add(New ReportParameter("par_NomeDocumento", Trim(strTipoDoc)))

        Dim strModelloActive As String = Trim(_ModelloReport)
        Parametri.Add(New ReportParameter("par_ModelloStampa", strModelloActive))


        ' Both flags are passed as the text "True" or "False", because ReportParameter values here
        ' are strings.
        Parametri.Add(New ReportParameter("par_VisIntestazioneAzienda", CStr(bitNascondiIntestazStampa)))
        Parametri.Add(New ReportParameter("par_VisTotaliIvato", CStr(bitNascondiTotIvati)))

        ' Decimal counts for prices and totals are passed alongside, while the totals further down
        ' are sent as raw text.
        Parametri.Add(New ReportParameter("int_NumDecPrz", CStr(ModSQL_TabParametri.SQL_intNumDecPrz)))
        Parametri.Add(New ReportParameter("int_NumDecTotDoc", CStr(ModSQL_TabParametri.SQL_intNumDecTotDoc)))

        ' Hiding the heading sends an empty logo path, the fixed title "Ordine di Vendita", and
        ' three spaces as company data in place of the real values.
        If bitNascondiIntestazStampa Then
            Parametri.Add(New ReportParameter("par_PathFileLogo", ""))
            Parametri.Add(New ReportParameter("par_Denominazione", "Ordine di Vendita"))
            Parametri.Add(New ReportParameter("par_DatiAzienda", "   "))
        Else
            Parametri.Add(New ReportParameter("par_PathFileLogo", PathLogoAzienda))
            Parametri.Add(New ReportParameter("par_Denominazione", Trim(denominazioneAzienda)))
            Parametri.Add(New ReportParameter("par_DatiAzienda", Trim(strDatiAzienda)))
        End If
        Parametri.Add(New ReportParameter("par_Destinatario", Trim(strDestinatario)))
        Parametri.Add(New ReportParameter("par_Destinazione", Trim(strDestinazione)))

        Parametri.Add(New ReportParameter("par_SommaImponibile", strSomma_Imponibile))
        Parametri.Add(New ReportParameter("par_SommaImposta", strSomma_Imposta))
        Parametri.Add(New ReportParameter("par_iva", strSomma_Iva))
        Parametri.Add(New ReportParameter("par_DescrizioneIVA", strDescrizioneIVA))
        Parametri.Add(New ReportParameter("par_Scadenze", strImportiRata & strImportoTotaleRata))
        Parametri.Add(New ReportParameter("par_PrzIvati", CStr(bitStampaPrzIvati)))

        Dim dtsDatiDocum As DataSet = DSTabDocumenti(intIDDocOrdine)
        Dim strPagamento As String
        Dim strSpesa As String
        Dim strSpesa_Prezzo As String
        Dim strSpesa_AliqIVA As String
        Dim strIDDestinazione As Integer
        Dim strSconto As String
        Dim intPercSuImponRitAcc As Single
        Dim intPercRitAcc As Single
        Dim strImponRitAcc As String

        Dim strRitAcconto As String
        Dim strNettoPagare As String

        Dim strDataOrdine As String
        Dim strNumeroOrdine As String
        Dim strTotImponibile As String
        Dim strTotIVA As String
        Dim strTotImponibileScontato As String
        Dim strTotImponibileAbbuoni As String

        Dim strTotIvato As String
        Dim strCausaleTrasp As String
        Dim strSpedVia As String
        Dim strVettore As String
        Dim strPorto As String
        Dim strColliAspetto As String
        Dim strPeso As String
        Dim strNumColli As String
        Dim strDataTrasp As String
        Dim strOraTrasp As String

        ' Every header parameter is added inside this loop, so one document row yields exactly one
        ' of each.
        For i As Integer = 0 To dtsDatiDocum.Tables(0).Rows.Count - 1
            ' VB's And evaluates both operands, so _StampaOrdiniMod4 is called even when the model
            ' is not Modello4. Footer logo and IBAN are added only when both conditions hold.
            If strMOdelloReport = "Modello4" And _StampaOrdiniMod4() = True Then
                strLogoPiePagina = Trim(_pathFileLogoPiePagina)
                Parametri.Add(New ReportParameter("par_PathLogoPiePagina", strLogoPiePagina))

                Parametri.Add(New ReportParameter("par_IBAN", strIBAN_Azienda))
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("ModalitàPagamento") Is DBNull.Value Then
                strPagamento = ""
            Else
                strPagamento = Trim(dtsDatiDocum.Tables(0).Rows(i).Item("ModalitàPagamento"))
            End If
            If dtsDatiDocum.Tables(0).Rows(i).Item("DescrizioneSpesa") Is DBNull.Value Then
                strSpesa = ""
            Else
                strSpesa = Trim(dtsDatiDocum.Tables(0).Rows(i).Item("DescrizioneSpesa"))
            End If
            If dtsDatiDocum.Tables(0).Rows(i).Item("PrezzoSpesa") Is DBNull.Value Then
                strSpesa_Prezzo = ""
            Else
                strSpesa_Prezzo = Trim(dtsDatiDocum.Tables(0).Rows(i).Item("PrezzoSpesa"))
            End If
            If dtsDatiDocum.Tables(0).Rows(i).Item("AliqIVASpesa") Is DBNull.Value Then
                strSpesa_AliqIVA = ""
            Else
                strSpesa_AliqIVA = Trim(dtsDatiDocum.Tables(0).Rows(i).Item("AliqIVASpesa"))
            End If

            ' When IDDestinazione is null, the variable keeps its default of 0.
            If dtsDatiDocum.Tables(0).Rows(i).Item("IDDestinazione") IsNot DBNull.Value Then
                strIDDestinazione = dtsDatiDocum.Tables(0).Rows(i).Item("IDDestinazione")
            End If

            ' A null discount becomes "0" with no percent sign, while a stored 10 becomes "10%".
            If dtsDatiDocum.Tables(0).Rows(i).Item("Sconto") Is DBNull.Value Then
                strSconto = "0"
            Else
                strSconto = dtsDatiDocum.Tables(0).Rows(i).Item("Sconto") & "%"
            End If

            ' A null share defaults to 100, meaning the whole base, and a null withholding rate
            ' defaults to 0.
            If dtsDatiDocum.Tables(0).Rows(i).Item("percSuImponRitAcc") Is DBNull.Value Then
                intPercSuImponRitAcc = 100
            Else
                intPercSuImponRitAcc = dtsDatiDocum.Tables(0).Rows(i).Item("percSuImponRitAcc")
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("percRitAcconto") Is DBNull.Value Then
                intPercRitAcc = 0
            Else
                intPercRitAcc = dtsDatiDocum.Tables(0).Rows(i).Item("percRitAcconto")
            End If

            ' A zero rate shows only the label. Otherwise, with rate 20, share 100 and a
            ' flagged-lines sum of 1500, the text reads "Rit.Acconto (20%)" and, on a second line,
            ' "sul 100 % di 1,500.00", with the separators depending on culture.
            If intPercRitAcc = 0 Then
                strImponRitAcc = "Rit.Acconto "
            Else
                Dim FormaImpRit As String = String.Format("{0:N}", intImponibileRitAcc)
                strImponRitAcc = "Rit.Acconto (" & intPercRitAcc & "%)" & vbCrLf &
                                "sul " & intPercSuImponRitAcc & " % di " & FormaImpRit
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("RitAcconto") Is DBNull.Value Then
                strRitAcconto = ""
            Else
                strRitAcconto = (dtsDatiDocum.Tables(0).Rows(i).Item("RitAcconto"))
            End If

            ' These nullable columns become Nothing, so the report receives a null parameter
            ' rather than an empty string.
            If dtsDatiDocum.Tables(0).Rows(i).Item("NettoAPagare") Is DBNull.Value Then
                strNettoPagare = Nothing
            Else
                strNettoPagare = (dtsDatiDocum.Tables(0).Rows(i).Item("NettoAPagare"))
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("NoteGeneriche") Is DBNull.Value Then
                strNoteGeneriche = Nothing
            Else
                strNoteGeneriche = (dtsDatiDocum.Tables(0).Rows(i).Item("NoteGeneriche"))
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("NotePieDiPagina") Is DBNull.Value Then
                strNoteInCalcePagina_GruppoSpeseTrasporto = Nothing
            Else
                strNoteInCalcePagina_GruppoSpeseTrasporto = (dtsDatiDocum.Tables(0).Rows(i).Item("NotePieDiPagina"))
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("DataDocumento") Is DBNull.Value Then
                strDataOrdine = Nothing
            Else
                strDataOrdine = (dtsDatiDocum.Tables(0).Rows(i).Item("DataDocumento"))
            End If
            ' Number and totals are read without a DBNull check, so the query must supply non-null
            ' values. A DBNull cannot be converted to String and raises an exception here. The
            ' transport columns go through Convert.ToString, so a null one gives "".
            strNumeroOrdine = (dtsDatiDocum.Tables(0).Rows(i).Item("Numerazione"))
            strTotImponibile = (dtsDatiDocum.Tables(0).Rows(i).Item("TotaleImponibile"))
            strTotIVA = (dtsDatiDocum.Tables(0).Rows(i).Item("TotaleIVA"))
            strTotIvato = (dtsDatiDocum.Tables(0).Rows(i).Item("TotaleIvato"))
            strCausaleTrasp = Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("CausaleTrasporto"))
            strSpedVia = Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("SpedizioneMezzo"))
            strVettore = Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Vettore"))
            strPorto = Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Porto"))
            strColliAspetto = Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("ColliAspetto"))
            strPeso = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Peso")))
            strNumColli = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("ColliNum")))
            If dtsDatiDocum.Tables(0).Rows(i).Item("DataTrasporto") IsNot DBNull.Value Then
                strDataTrasp = (dtsDatiDocum.Tables(0).Rows(i).Item("DataTrasporto"))
            End If
            If dtsDatiDocum.Tables(0).Rows(i).Item("OraTrasporto") IsNot DBNull.Value Then
                strOraTrasp = (dtsDatiDocum.Tables(0).Rows(i).Item("OraTrasporto"))
            End If

            If dtsDatiDocum.Tables(0).Rows(i).Item("RifOrdine") Is DBNull.Value Then
                strRiferimentiOrdine = Nothing
            Else
                strRiferimentiOrdine = (dtsDatiDocum.Tables(0).Rows(i).Item("RifOrdine"))
            End If

            ' When Len2 reports zero, the reference becomes Nothing, so blank and missing
            ' references reach the report the same way.
            If VerificaLunghezzaNulla.Len2(strRiferimentiOrdine) = 0 Then
                strRiferimentiOrdine = Nothing
            End If

            Parametri.Add(New ReportParameter("par_RifOrdine", (strRiferimentiOrdine)))

            Parametri.Add(New ReportParameter("par_DataDoc", Trim(strDataOrdine)))
            Parametri.Add(New ReportParameter("par_NumDocumento", Trim(strNumeroOrdine)))

            ' Totals come straight from the document header as text, with no formatting applied
            ' here.
            Parametri.Add(New ReportParameter("valTotImponibile", strTotImponibile))
            Parametri.Add(New ReportParameter("valTotIVA", strTotIVA))
            Parametri.Add(New ReportParameter("valTotIvato", strTotIvato))

            Parametri.Add(New ReportParameter("par_ModalitàPagamento", strPagamento))

            Parametri.Add(New ReportParameter("par_DescrizioneSpesa", (strSpesa)))
            Parametri.Add(New ReportParameter("par_PrezzoSpesa", strSpesa_Prezzo))
            Parametri.Add(New ReportParameter("par_AliqIvaSpesa", strSpesa_AliqIVA))


            Parametri.Add(New ReportParameter("par_Sconto", strSconto))

            ' Convert.ToString keeps the Single rate as plain text, so 0 becomes "0".
            Parametri.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(intPercRitAcc)))
            Parametri.Add(New ReportParameter("par_RitAcconto", strRitAcconto))
            Parametri.Add(New ReportParameter("par_NettoAPagare", strNettoPagare))
            Parametri.Add(New ReportParameter("par_MsgRitAcconto", strImponRitAcc))

            ' Needed again because the loop has just reloaded both notes from the document row,
            ' replacing the placeholders set earlier.
            If verDemoLimitIns Then
                strNoteGeneriche = "AZIENDA DI PROVA - versione di valutazione"
                strNoteInCalcePagina_GruppoSpeseTrasporto = "AZIENDA DI PROVA - versione di valutazione"
            End If
            Parametri.Add(New ReportParameter("par_NoteGeneriche", strNoteGeneriche))
            Parametri.Add(New ReportParameter("par_NotePieDiPagina", strNoteInCalcePagina_GruppoSpeseTrasporto))

            Dim strMarca As String
            Dim strModelloVeicolo As String
            Dim strTarga As String
            Dim strTelaio As String
            Dim strKmPercorsi As String

            ' The vehicle columns are turned into text before Trim, so a null column gives "".
            strMarca = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Marca")))
            strModelloVeicolo = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("ModelloAutomezzo")))
            strTarga = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Targa")))
            strTelaio = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("Telaio")))
            strKmPercorsi = Trim(Convert.ToString(dtsDatiDocum.Tables(0).Rows(i).Item("KmPercorsi")))
            Parametri.Add(New ReportParameter("par_Marca", strMarca))
            Parametri.Add(New ReportParameter("par_ModelloVeicolo", strModelloVeicolo))
            Parametri.Add(New ReportParameter("par_Targa", strTarga))
            Parametri.Add(New ReportParameter("par_Telaio", strTelaio))
            Parametri.Add(New ReportParameter("par_KmPercorsi", strKmPercorsi))


        Next


        ' The function has no As clause, so callers receive the list typed as Object.
        Return Parametri
    End Function


End Module
