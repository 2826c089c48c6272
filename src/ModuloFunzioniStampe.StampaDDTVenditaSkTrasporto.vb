Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports Saraff.Twain
Partial Module ModuloFunzioniStampe

#Region " FUNZIONI PER STAMPE - DDT"
#Region " 1.05. Stampa DDT "
    ''' <summary>
    ''' Builds the list of ReportParameter objects for the printed delivery note from several
    ''' queries keyed on intIDDocDDT: VAT totals, installments, withholding bases, company data,
    ''' transport parties and the document header row. bitStampaPrzIvati is passed on as the text
    ''' "True" or "False". intDataProdLottoUgualeDataDoc is passed on as its decimal text. Because
    ''' there is no As clause, the declared return type is Object, but the value is always the
    ''' List(Of ReportParameter) built here.
    ''' </summary>
    Public Function Parametri_StampaDDTVendita_SkTrasporto(ByVal intIDDocDDT As Integer, ByVal bitStampaPrzIvati As Boolean,
                                                           ByVal intDataProdLottoUgualeDataDoc As Integer)
        Dim dsSomImpSomImpostaAliqIVA, dstab, rispTabDoc As DataSet
        Dim DataDocumento, Numerazione As String
        Dim Denominazione, DatiAzienda1, Destinatario, Destinazione, PathFileLogo, strDenominazione As String
        Dim TotaleImponibile, TotaleIVA, TotaleIvato As String
        Dim CausaleTrasporto, cmbSpedizioneMezzo, cmbVettore, cmbPorto, colliNum, colliAsp As String
        Dim Peso, AuredatiCol1, AuredatiCol2, AuredatiCol3, AuredatiCol4 As String
        Dim SommaImponibile, SommaImposta, stringaSommaAliquotaIVA As String
        ' Per-row numeric holders inside the VAT loop; each row's values are formatted into the
        ' multi-line strings declared on the previous line.
        Dim ImponibileAliquota, ImpostaAliquota, valiva As Decimal
        Dim descrizioneCodIva As String
        Dim ScadenzaPagam1, ScadenzaPagam2, cSConto, modPagamento, descSpesaAccessoriaStampa As String
        Dim PrezzoSpesaAccessoriaStampa, AliqIVASpesaStampa, noteGenDoc, notePieDiPagina As String
        Dim intIDDestinazione, intImporto As Integer
        Dim cvalutaSpesa, cvalutaPrezzoSpesa, cvalutaImportoTotDDT, cvalutaImportoTotDDTIvato, cvalutaImpostaTotDDT As String
        Dim imponibiliRitAcc As Decimal
        Dim importoRitAcc, percentRitAcc, cPercSuImponRitAcc As String
        Dim sDataTrasporto, sOraTrasporto As String
        Dim descRitAcc As String
        Dim bImponibileSoggiaconsidRA As Boolean
        Dim percSuImponRitAcc As Single
        Dim percRitAcconto As Single
        ' Starts at zero and grows by the TotaleImponibile of every detail row flagged
        ' CalcRitAcconto; it is printed later inside the withholding description.
        Dim ImponibiliRitAccConsiderati As Decimal
        ' variabili per i mezzi
        Dim marca As String
        Dim modello As String
        Dim targa As String
        Dim telaio As String
        Dim kmPercorsi As String
        ' Formatta come stringa i totali imponibili di tutte le aliquote iva del Documento Fiscale
        'legge la somma imponibile e somma imposta raggruppate per aliquota iva da tutte le righe dettagli del documento
        Dim SommaRitAcc, SommaNettoAPagare As String
        ' One row comes back per VAT rate. The three strings built from it keep their lines in the
        ' same order, so line n of each field refers to the same rate.
        dsSomImpSomImpostaAliqIVA = ModSQL_AggDocumenti.SQL_DSSommaAliquotaIVA(intIDDocDDT)
        For i As Integer = 0 To dsSomImpSomImpostaAliqIVA.Tables(0).Rows.Count - 1
            ' formatta i numeri imponibili e imposta e aliquote per renderli adatti per la stampa
            ImponibileAliquota = dsSomImpSomImpostaAliqIVA.Tables(0).Rows(i).Item("TotaleImponibile")
            SommaImponibile = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", SommaImponibile) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", ImponibileAliquota) & vbCrLf
            ImpostaAliquota = dsSomImpSomImpostaAliqIVA.Tables(0).Rows(i).Item("TotaleImposta")
            SommaImposta = String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", SommaImposta) & String.Format("{0:N" & ModSQL_TabParametri.SQL_intNumDecTotDoc & "}", ImpostaAliquota) & vbCrLf
            valiva = dsSomImpSomImpostaAliqIVA.Tables(0).Rows(i).Item("AliquotaIVA")
            ' The rate is formatted with plain N, which uses the culture's default decimal count,
            ' not the document total setting. For example, 22 prints as 22.00.
            stringaSommaAliquotaIVA = String.Format("{0:N}", stringaSommaAliquotaIVA) & String.Format("{0:N}", valiva) & vbCrLf
            'descrizione codice iva
            Dim stringaDescrCodIva As String
            ' Looks up the VAT code description by the row's IDCodiceIva. The result is added as
            ' one more CRLF-terminated line, so descriptions line up with the amounts above.
            stringaDescrCodIva = Mod_TabCodiciIva.SQL_RicavaDescrIva(dsSomImpSomImpostaAliqIVA.Tables(0).Rows(i).Item("IDCodiceIva"))
            descrizioneCodIva = descrizioneCodIva & stringaDescrCodIva & vbCrLf
        Next
        ' In VB, comparing a String with = Nothing is also true for an empty string. These
        ' defaults therefore apply whenever the document has no VAT rows, and each field then
        ' prints 0.
        If SommaImponibile = Nothing Then
            SommaImponibile = String.Format("{0:N3}", "0")
        End If
        If SommaImposta = Nothing Then
            SommaImposta = String.Format("{0:N3}", "0")
        End If
        If stringaSommaAliquotaIVA = Nothing Then
            stringaSommaAliquotaIVA = String.Format("{0:N}", "0")
        End If
        ' formatta i numeri imponibili e imposta e aliquote per renderli adatti per la stampa
        Dim formatoValuta = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, _TipoValuta())
        'Formatta come stringa le scadenze di pagamento se presenti
        dstab = ModSQL_TabPagamenti.SQL_DSTabPagamenti("AND IDDocumento = '" & CStr(intIDDocDDT) & "'", "DataScadenzaRata")
        ' k numbers the installments from 1. Installments 1 to 4 go into ScadenzaPagam1 and any
        ' later ones into ScadenzaPagam2.
        Dim k As Integer = 1
        For i As Integer = 0 To dstab.Tables(0).Rows.Count - 1
            Dim DataScadenzaTB As String
            Dim ImportoRataTB As Decimal
            DataScadenzaTB = dstab.Tables(0).Rows(i).Item("DataScadenzaRata")
            ImportoRataTB = dstab.Tables(0).Rows(i).Item("ImportoRata")
            If k <= 4 Then
                ' Example: a first installment with due date text D and amount 120.5 adds "Scad.
                ' 1: D", six spaces, then 120.5 formatted with formatoValuta, and a CRLF.
                ScadenzaPagam1 = ScadenzaPagam1 & "Scad. " & CStr(k) & ": " & DataScadenzaTB & Space(6) & Format(ImportoRataTB, formatoValuta) & vbCrLf
            Else
                ScadenzaPagam2 = ScadenzaPagam2 & "Scad. " & CStr(k) & ": " & DataScadenzaTB & Space(6) & Format(ImportoRataTB, formatoValuta) & vbCrLf
            End If
            k = k + 1
        Next
        ' recupero gli imponibili soggetti a ritenuta d'acconto dalle righe dettagli del documento fiscale
        rispTabDoc = Mod_FunzioniSQL.DSTabDocumenti_Dettaglio(CStr(intIDDocDDT), False)
        ' Reads the document's detail rows to total the taxable amount that is subject to
        ' withholding tax.
        For i As Integer = 0 To rispTabDoc.Tables(0).Rows.Count - 1
            imponibiliRitAcc = rispTabDoc.Tables(0).Rows(i).Item("TotaleImponibile")
            ' A null flag is set to False in the in-memory DataSet. This way the comparison with
            ' True below always works on a Boolean.
            If rispTabDoc.Tables(0).Rows(i).Item("CalcRitAcconto") Is DBNull.Value Then
                rispTabDoc.Tables(0).Rows(i).Item("CalcRitAcconto") = False
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("CalcRitAcconto") = True Then
                ' Example: detail rows of 100 (flagged) and 50 (not flagged) give 100.
                ImponibiliRitAccConsiderati = ImponibiliRitAccConsiderati + imponibiliRitAcc
            End If
        Next
        ' crea la stringa del mittente del DDT
        DatiAzienda1 = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDocDDT)
        Destinatario = RecuperaDestinatario(intIDDocDDT)
        Destinazione = RecuperaDestinazione(intIDDocDDT)

        ' Every row of the current company is visited, so with more than one row the last row's
        ' name and logo path are the ones kept.
        Dim dt As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            strDenominazione = Trim(dt.Tables(0).Rows(i).Item("Denominazione"))
            ' With "Locale" the logo path comes from the local helper, and with "NoCopia" it comes
            ' from the company row. With any other value PathFileLogo stays Nothing.
            If _tipologiaPathLogo() = "Locale" Then
                ' PATH del Logo presente sulla macchina dove o installato il programma
                PathFileLogo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                ' PATH del Logo presente sulla macchina dove è stato prelevato il disco originale
                'in questa cartella vengono copiati i file ".rpt" quando viene lanciata la mascherina di stampa
                If Convert.ToString(dt.Tables(0).Rows(i).Item("PathFileLogo")).Trim() Is Nothing Then
                    PathFileLogo = ""
                Else
                    PathFileLogo = Convert.ToString(dt.Tables(0).Rows(i).Item("PathFileLogo")).Trim()
                End If
            End If
        Next


        ' controllo versione demo ' se versione Demo mette scritte predefinite controllo versione DEMO deve essere l'ultima operazione prima di inviare alle stampe (prima di carica tabelle e inserisci dati nelle ReportParameter)
        If verDemoLimitIns Then
            strDenominazione = "Software Demo"
            DatiAzienda1 = "AZIENDA DI PROVA - versione di valutazione" & vbCrLf & "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            noteGenDoc = "AZIENDA DI PROVA - versione di valutazione"
            notePieDiPagina = "AZIENDA DI PROVA - versione di valutazione"
        End If
        ' Empty text is set here so that an empty installment list does not print as a literal
        ' word on the report.
        If ScadenzaPagam1 = Nothing Then ScadenzaPagam1 = "" ' aggiunto 28.12.2014 per levare la stringa "Nothing" che si leggeva sulle stampe anche se nel file l'elemento era vuoto
        If noteGenDoc = Nothing Then noteGenDoc = "" ' aggiunto 28.12.2014 per levare la stringa "Nothing" che si leggeva sulle stampe anche se nel file l'elemento era vuoto

        ' Every name added to this list must match a parameter declared in the report that
        ' receives it.
        Dim rapGenerico = New List(Of ReportParameter)
        ' il nome viene impostato nella maschera di report
        Dim Intestaz_StampeDDT, datiAzienda, DatiTrasportatore As String
        Dim datiDelCommittente, datiDelCaricatore, datiDelComponente, datiDelProprietario, datiLuogoDiCarico, datiLuogoDiScarico As String
        Dim datiDelVettore, datiDelCompilatore As String

        Intestaz_StampeDDT = _IntestStampeDDT()
        rapGenerico.Add(New ReportParameter("par_NomeDocumento", Trim(Intestaz_StampeDDT)))
        ' ReportParameter values are text, so the integer is converted before it is passed.
        rapGenerico.Add(New ReportParameter("par_DataProdUgualedataDoc", Convert.ToString(intDataProdLottoUgualeDataDoc)))
        ' Column visibility flags for lot expiry and lot production date are read from the DDT
        ' configuration by parameter name.
        rapGenerico.Add(New ReportParameter("par_HiddenScadLotto", Mod_CreaFileCfgDDT._MostraColInDDT("par_HiddenScadLotto")))
        rapGenerico.Add(New ReportParameter("par_HiddenDataProdLotto", Mod_CreaFileCfgDDT._MostraColInDDT("par_HiddenDataProdLotto")))

        rapGenerico.Add(New ReportParameter("par_PathFileLogo", PathFileLogo))
        rapGenerico.Add(New ReportParameter("int_NumDecPrz", ModSQL_TabParametri.SQL_intNumDecPrz)) ' 03.05.2018 aggiunto num dec riferito al numero dei decimali sui prezzi 
        rapGenerico.Add(New ReportParameter("int_NumDecTotDoc", ModSQL_TabParametri.SQL_intNumDecTotDoc)) ' 22.03.2018 aggiunta formattazione parametrizzata sul numero dei decimali da applicare sui totali
        ' dati azienda a sinistra
        rapGenerico.Add(New ReportParameter("par_Denominazione", Trim(strDenominazione))) ' aggiunto 05.01.2015
        rapGenerico.Add(New ReportParameter("par_DatiAzienda", Trim(DatiAzienda1)))
        rapGenerico.Add(New ReportParameter("par_Destinatario", Trim(Destinatario)))
        rapGenerico.Add(New ReportParameter("par_Destinazione", Trim(Destinazione)))
        rapGenerico.Add(New ReportParameter("par_SommaImponibile", SommaImponibile))
        rapGenerico.Add(New ReportParameter("par_SommaImposta", SommaImposta))
        rapGenerico.Add(New ReportParameter("par_iva", stringaSommaAliquotaIVA))
        rapGenerico.Add(New ReportParameter("par_DescrizioneIVA", descrizioneCodIva))
        ' Only the first four installments are sent to the report, as one multi-line value.
        rapGenerico.Add(New ReportParameter("par_Scadenze", ScadenzaPagam1 & ScadenzaPagam2))
        ' init di spese e sconto
        If modPagamento = Nothing Then modPagamento = ""
        If descSpesaAccessoriaStampa = Nothing Then descSpesaAccessoriaStampa = ""
        'per non stampare o se vuoto
        If PrezzoSpesaAccessoriaStampa = Nothing Then PrezzoSpesaAccessoriaStampa = ""
        If AliqIVASpesaStampa = Nothing Then AliqIVASpesaStampa = ""
        ' CStr of a Boolean gives "True" or "False", and this text is what the report receives.
        rapGenerico.Add(New ReportParameter("par_PrzIvati", CStr(bitStampaPrzIvati)))
        ' dati trasporto
        datiDelVettore = RecuperaDatiDelvettore(intIDDocDDT)
        datiDelCommittente = RecuperaDatiDelCommmittente(intIDDocDDT)
        datiDelCaricatore = RecuperaDatiDelCaricatore(intIDDocDDT)
        datiDelProprietario = RecuperaDatiDelProprietario(intIDDocDDT)
        datiLuogoDiCarico = RecuperaDatiLuogoDiCarico(intIDDocDDT)
        datiLuogoDiScarico = RecuperaDatiLuogoDiScarico(intIDDocDDT)
        datiDelCompilatore = RecuperaDatiCompilatore(intIDDocDDT)
        rapGenerico.Add(New ReportParameter("par_DatiDelVettore", datiDelVettore))
        rapGenerico.Add(New ReportParameter("par_DatiDelCommittente", datiDelCommittente))
        rapGenerico.Add(New ReportParameter("par_DatiDelCaricatore", datiDelCaricatore))
        rapGenerico.Add(New ReportParameter("par_DatiDelProprietario", datiDelProprietario))
        rapGenerico.Add(New ReportParameter("par_DatiDelCompilatore", datiDelCompilatore))
        rapGenerico.Add(New ReportParameter("par_LuogoDiCarico", datiLuogoDiCarico))
        rapGenerico.Add(New ReportParameter("Par_LuogoDiScarico", datiLuogoDiScarico))

        ' The variable that held detail rows is reused here for the document header. Every
        ' parameter added inside this loop is added once for each row that comes back.
        rispTabDoc = Mod_FunzioniSQL.DSTabDocumenti(intIDDocDDT)
        'Sezione condizione modalità pagamento, spese accessorie e sconto
        For i As Integer = 0 To rispTabDoc.Tables(0).Rows.Count - 1
            ' Optional header fields become empty text when null, so the report prints nothing for
            ' a missing payment method or charge.
            If rispTabDoc.Tables(0).Rows(i).Item("ModalitàPagamento") Is DBNull.Value Then
                modPagamento = ""
            Else
                modPagamento = Trim(rispTabDoc.Tables(0).Rows(i).Item("ModalitàPagamento"))
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("DescrizioneSpesa") Is DBNull.Value Then
                descSpesaAccessoriaStampa = ""
            Else
                descSpesaAccessoriaStampa = Trim(rispTabDoc.Tables(0).Rows(i).Item("DescrizioneSpesa"))
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("PrezzoSpesa") Is DBNull.Value Then
                PrezzoSpesaAccessoriaStampa = ""
            Else
                PrezzoSpesaAccessoriaStampa = Trim(rispTabDoc.Tables(0).Rows(i).Item("PrezzoSpesa"))
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("AliqIVASpesa") Is DBNull.Value Then
                AliqIVASpesaStampa = ""
            Else
                AliqIVASpesaStampa = Trim(rispTabDoc.Tables(0).Rows(i).Item("AliqIVASpesa"))
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("IDDestinazione") Is DBNull.Value Then
                ' A null destination leaves the integer at zero, since Nothing assigned to an
                ' Integer is 0.
                intIDDestinazione = Nothing
            Else
                intIDDestinazione = rispTabDoc.Tables(0).Rows(i).Item("IDDestinazione")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("Sconto") Is DBNull.Value Then
                ' A missing discount prints as "0" with no percent sign. A stored 10 prints as
                ' "10%".
                cSConto = "0"
            Else
                cSConto = rispTabDoc.Tables(0).Rows(i).Item("Sconto") & "%"
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("percSuImponRitAcc") Is DBNull.Value Then
                ' With no stored share, the whole withholding base counts (100); with no stored
                ' rate, the rate is 0 and no withholding description is built.
                percSuImponRitAcc = 100
            Else
                percSuImponRitAcc = rispTabDoc.Tables(0).Rows(i).Item("percSuImponRitAcc")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("percRitAcconto") Is DBNull.Value Then
                percRitAcconto = 0
            Else
                percRitAcconto = rispTabDoc.Tables(0).Rows(i).Item("percRitAcconto")
            End If
            ' formatta i numeri imponibili e imposta e aliquote per renderli adatti per la stampa
            If percRitAcconto <> 0 Then
                Dim importoTotRitAcc As String = String.Format("{0:N}", ImponibiliRitAccConsiderati)
                ' Example: a rate of 20, a share of 100 and a considered base of 1000 give
                ' "Rit.Acconto (20%)" and, on the next line, "sul 100 % di 1,000.00".
                descRitAcc = "Rit.Acconto (" & percRitAcconto & "%)" & vbCrLf & "sul " & percSuImponRitAcc & " % di " & importoTotRitAcc
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("RitAcconto") IsNot DBNull.Value Then
                ' legge il valore decurtato dagli acconsi
                SommaRitAcc = rispTabDoc.Tables(0).Rows(i).Item("RitAcconto")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("NettoAPagare") IsNot DBNull.Value Then
                ' legge il valore decurtato dagli acconsi
                SommaNettoAPagare = rispTabDoc.Tables(0).Rows(i).Item("NettoAPagare")
            End If
            ' Memorizzare dati descrittivi documento
            If rispTabDoc.Tables(0).Rows(i).Item("NoteGeneriche") Is DBNull.Value Then
                ' A null note becomes Nothing here, which replaces the empty-string default set
                ' before the parameter list was started.
                noteGenDoc = Nothing
            Else
                noteGenDoc = rispTabDoc.Tables(0).Rows(i).Item("NoteGeneriche")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("NotePieDiPagina") Is DBNull.Value Then
                notePieDiPagina = Nothing
            Else
                notePieDiPagina = rispTabDoc.Tables(0).Rows(i).Item("NotePieDiPagina")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("DataDocumento") Is DBNull.Value Then
                DataDocumento = Nothing
            Else
                DataDocumento = rispTabDoc.Tables(0).Rows(i).Item("DataDocumento")
            End If
            ' Number and totals are assigned with no null check, so each must hold a value; VB
            ' cannot convert DBNull to String. The transport columns go through Convert.ToString.
            Numerazione = rispTabDoc.Tables(0).Rows(i).Item("Numerazione")
            TotaleImponibile = rispTabDoc.Tables(0).Rows(i).Item("TotaleImponibile")
            TotaleIVA = rispTabDoc.Tables(0).Rows(i).Item("TotaleIVA")
            TotaleIvato = rispTabDoc.Tables(0).Rows(i).Item("TotaleIvato")
            ' nuovi campi
            CausaleTrasporto = Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("CausaleTrasporto"))
            cmbSpedizioneMezzo = Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("SpedizioneMezzo"))
            cmbVettore = Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("Vettore"))
            cmbPorto = Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("Porto"))
            colliAsp = Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("ColliAspetto"))
            Peso = Trim(Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("Peso")))
            colliNum = Trim(Convert.ToString(rispTabDoc.Tables(0).Rows(i).Item("ColliNum")))
            ' Transport date and time are optional and become empty text when null.
            If rispTabDoc.Tables(0).Rows(i).Item("DataTrasporto") Is DBNull.Value Then
                sDataTrasporto = ""
            Else
                sDataTrasporto = rispTabDoc.Tables(0).Rows(i).Item("DataTrasporto")
            End If
            If rispTabDoc.Tables(0).Rows(i).Item("OraTrasporto") Is DBNull.Value Then
                sOraTrasporto = ""
            Else
                sOraTrasporto = rispTabDoc.Tables(0).Rows(i).Item("OraTrasporto")
            End If
            ' The VB Trim function returns an empty string for Nothing, so a document with no date
            ' gets an empty date parameter.
            rapGenerico.Add(New ReportParameter("par_DataDoc", Trim(DataDocumento)))
            rapGenerico.Add(New ReportParameter("par_NumDocumento", Trim(Numerazione)))
            ' rapporto totali
            rapGenerico.Add(New ReportParameter("valTotImponibile", TotaleImponibile))
            rapGenerico.Add(New ReportParameter("valTotIVA", TotaleIVA))
            rapGenerico.Add(New ReportParameter("valTotIvato", TotaleIvato))
            rapGenerico.Add(New ReportParameter("par_ModalitàPagamento", modPagamento))

            ' nuovi campi
            rapGenerico.Add(New ReportParameter("par_DescrizioneSpesa", descSpesaAccessoriaStampa))
            rapGenerico.Add(New ReportParameter("par_PrezzoSpesa", PrezzoSpesaAccessoriaStampa))
            rapGenerico.Add(New ReportParameter("par_AliqIvaSpesa", AliqIVASpesaStampa))
            rapGenerico.Add(New ReportParameter("par_Sconto", cSConto))

            ' controllo versione demo ' se versione Demo mette scritte predefinite controllo versione DEMO deve essere l'ultima operazione prima di inviare alle stampe (prima di carica tabelle e inserisci dati nelle ReportParameter)
            If verDemoLimitIns Then
                noteGenDoc = "AZIENDA DI PROVA - versione di valutazione"
                notePieDiPagina = "AZIENDA DI PROVA - versione di valutazione"
            End If
            ' When the row has no general notes and demo mode is off, the value passed here is
            ' Nothing.
            rapGenerico.Add(New ReportParameter("par_NoteGeneriche", noteGenDoc))
            rapGenerico.Add(New ReportParameter("par_NotePieDiPagina", notePieDiPagina)) ' aggiunto 12.09.2016
            ' nuovi campi
            rapGenerico.Add(New ReportParameter("par_CausaleTrasporto", CausaleTrasporto))
            rapGenerico.Add(New ReportParameter("par_SpedizioneMezzo", cmbSpedizioneMezzo))
            ' Vettore is read into cmbVettore above but is not added to the list; the carrier
            ' appears only through par_DatiDelVettore.
            rapGenerico.Add(New ReportParameter("par_Porto", cmbPorto))
            rapGenerico.Add(New ReportParameter("par_ColliAspetto", colliAsp))
            rapGenerico.Add(New ReportParameter("par_Peso", Peso))
            rapGenerico.Add(New ReportParameter("par_ColliNum", colliNum))
            rapGenerico.Add(New ReportParameter("par_DataTrasporto", sDataTrasporto))
            rapGenerico.Add(New ReportParameter("par_OraTrasporto", sOraTrasporto))

            ' ELEMENTI AGGIUNTI PER LA SEZIONE MEZZI
            marca = Trim(rispTabDoc.Tables(0).Rows(i).Item("Marca")).ToString
            modello = Trim(rispTabDoc.Tables(0).Rows(i).Item("ModelloAutomezzo")).ToString
            targa = Trim(rispTabDoc.Tables(0).Rows(i).Item("Targa")).ToString
            telaio = Trim(rispTabDoc.Tables(0).Rows(i).Item("Telaio")).ToString
            kmPercorsi = Trim(rispTabDoc.Tables(0).Rows(i).Item("KmPercorsi")).ToString

            ' Vehicle make, model, plate, chassis and kilometres travelled are added under the
            ' report's vehicle parameter names.
            rapGenerico.Add(New ReportParameter("par_Marca", marca))
            rapGenerico.Add(New ReportParameter("par_ModelloVeicolo", modello))
            rapGenerico.Add(New ReportParameter("par_Targa", targa))
            rapGenerico.Add(New ReportParameter("par_Telaio", telaio))
            rapGenerico.Add(New ReportParameter("par_KmPercorsi", kmPercorsi))
        Next
        ' The function returns its result by assigning to the function name; the list now holds
        ' every parameter added above, in order of addition.
        Parametri_StampaDDTVendita_SkTrasporto = rapGenerico

    End Function

#End Region

#End Region


End Module
