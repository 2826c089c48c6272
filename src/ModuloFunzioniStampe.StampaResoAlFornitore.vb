Imports System.Math
Imports Microsoft.Office.Interop

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.Reporting.WinForms
Imports System.Web
Imports System.Web.Mail
Imports System.IO
Imports System.Net.Mail
Imports ObveVik.Classi.ExtensionMethods
Imports ClosedXML.Excel
Imports Saraff.Twain
Imports System.Drawing.Imaging
Imports Zen.Barcode
Imports System.Security.Cryptography
Imports System.Management
Imports Excel

Partial Module ModuloFunzioniStampe

#Region "Stampa Reso al Fornitore"

    ''' <summary>
    ''' Builds the list of report parameters for printing a goods return sent to a supplier,
    ''' identified by intIDDOc. It first turns the VAT summary rows into newline-separated columns
    ''' of taxable amounts, tax, rates and descriptions, groups the payment instalments into two
    ''' text blocks, and sums the taxable amount of detail lines flagged for withholding tax. It
    ''' then adds the company, logo, recipient and destination parameters, and for each document
    ''' header row adds the date, totals, expense, discount, withholding, notes and vehicle
    ''' parameters. Demo mode overwrites the company name, company data and both note fields before
    ''' they are added. The function has no declared return type, so callers receive the list as
    ''' Object.
    ''' </summary>
    Public Function Parametri_StampaResoAlFornitore(ByVal intIDDOc As Integer, ByVal bitStampaPrzIvati As Boolean)
        Dim a As String, logo As String
        Dim c, e, k, o, r, s, t, x, ss As String, av As Single
        Dim m, dd, de, dg, di As String
        Dim dm, dp, dr, ds As String
        dm = Nothing : dp = Nothing : dr = Nothing : ds = Nothing
        Dim dt As String, du, dv As String, dw As String, dx As String, dz As String
        Dim eb As String, ec As String, ed As String, ef As String, eg As String
        Dim el As String, en As String, em As String
        el = Nothing
        em = Nothing
        Dim eo As String
        ' Each row of this DataSet is one VAT rate used by the document, and it feeds the four
        ' parallel columns built below.
        Dim dsTotIVA As DataSet = SQL_DSSommaAliquotaIVA(intIDDOc)
        Dim sNumeri As String
        Dim par_RataRimLine1, par_RataRimLine2 As String
        For i As Integer = 0 To dsTotIVA.Tables(0).Rows.Count - 1
            Dim par_TotImponibile As Decimal
            par_TotImponibile = dsTotIVA.Tables(0).Rows(i).Item("TotaleImponibile")
            ' dt is a String, and a numeric format has no effect on a string, so the first Format
            ' call returns the text built so far. Each pass appends one amount and a line break.
            ' For example, with two decimals, rows of 100 and 22.5 give "100.00", newline,
            ' "22.50", newline.
            dt = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", dt) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", par_TotImponibile) & vbNewLine
            Dim par_TotImposta As Decimal
            par_TotImposta = dsTotIVA.Tables(0).Rows(i).Item("TotaleImposta")
            dv = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", dv) & String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", par_TotImposta) & vbNewLine
            Dim par_AliqIva As Decimal
            par_AliqIva = dsTotIVA.Tables(0).Rows(i).Item("AliquotaIVA")
            ' The rate column uses the default two-decimal N format rather than the document's
            ' decimal setting, so a rate of 22 prints as 22.00.
            el = String.Format("{0:N}", el) + String.Format("{0:N}", par_AliqIva) + vbNewLine
            Dim sDescrIva As String
            sDescrIva = SQL_RicavaDescrIva(dsTotIVA.Tables(0).Rows(i).Item("IDCodiceIva"))
            ' Descriptions line up one per line with the amounts above, so row order must match
            ' across dt, dv, el and em.
            em = em + sDescrIva + vbNewLine
        Next
        ' These defaults apply when the document has no VAT rows. Comparing a String to Nothing in
        ' VB also matches an empty string. The argument "0" is a string, so N3 leaves it as the
        ' plain text 0.
        If dt = Nothing Then
            dt = String.Format("{0:N3}", "0")
        End If
        If dv = Nothing Then
            dv = String.Format("{0:N3}", "0")
        End If
        If el = Nothing Then
            el = String.Format("{0:N}", "0")
        End If
        sNumeri = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, _TipoValuta)
        ' Only instalments of this document are read. The second argument names the due-date
        ' column.
        Dim dsPagamenti As DataSet = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDOc & "'", "DataScadenzaRata")
        For i As Integer = 0 To dsPagamenti.Tables(0).Rows.Count - 1
            Dim par_DataRata As String
            par_DataRata = dsPagamenti.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim par_ImpRata As Single
            par_ImpRata = dsPagamenti.Tables(0).Rows(i).Item("ImportoRata")
            ' The first four instalments go to the first block and any later ones to the second.
            ' With six instalments, Scad. 1 to 4 fill the first block and Scad. 5 and 6 fill the
            ' second.
            If (i + 1) <= 4 Then
                Dim strScad As String
                ' Six spaces separate the due date from the amount, which is formatted with the
                ' currency pattern from sNumeri.
                strScad = "Scad. " + CStr(i + 1) + ": " + par_DataRata + Space(6) + Format(par_ImpRata, sNumeri) + vbNewLine
                par_RataRimLine1 = par_RataRimLine1 + strScad
            Else
                Dim strScad As String
                strScad = "Scad. " + CStr(i + 1) + ": " + par_DataRata + Space(6) + Format(par_ImpRata, sNumeri) + vbNewLine
                par_RataRimLine2 = par_RataRimLine2 + strScad
            End If
        Next
        Dim dsDocDett As DataSet
        dsDocDett = DSTabDocumenti_Dettaglio(intIDDOc, False)
        ' Assigning Nothing to a Decimal gives 0, so the sum starts from zero.
        Dim Sommatoria_RitAcconto As Decimal = Nothing
        Dim ImpSuRitenutaAcconto As Decimal
        For i As Integer = 0 To dsDocDett.Tables(0).Rows.Count - 1
            ImpSuRitenutaAcconto = dsDocDett.Tables(0).Rows(i).Item("TotaleImponibile")
            ' A null flag is written back as False into the in-memory row. Otherwise the
            ' comparison on the next test would be made against DBNull.
            If dsDocDett.Tables(0).Rows(i).Item("CalcRitAcconto") Is System.DBNull.Value Then
                dsDocDett.Tables(0).Rows(i).Item("CalcRitAcconto") = False
            End If
            ' Only flagged lines add to the withholding base. Lines of 100 (flagged), 50 (null, so
            ' False) and 30 (flagged) give 130.
            If dsDocDett.Tables(0).Rows(i).Item("CalcRitAcconto") = True Then
                Sommatoria_RitAcconto = Sommatoria_RitAcconto + ImpSuRitenutaAcconto
            End If
        Next
        a = RecuperaDatiAzienda(intIDAziendaCorrente, intIDDOc)
        dd = RecuperaDestinatario(intIDDOc)
        de = RecuperaDestinazione(intIDDOc)
        REM --------------------------------------------
        REM -----  RECUPERA PATH FILE LOGO
        REM --------------------------------------------
        Dim dsAZ As DataSet = DSAziendaCorrente()
        Dim corrAzienda As String
        ' If several company rows are returned, the name and logo come from the last one.
        For i As Integer = 0 To dsAZ.Tables(0).Rows.Count - 1
            corrAzienda = Trim(dsAZ.Tables(0).Rows(i).Item("Denominazione"))
            ' With "Locale" the path comes from RecuperPathLogo. With "NoCopia" it comes from the
            ' stored column. Any other setting leaves logo as Nothing.
            If _tipologiaPathLogo = "Locale" Then
                logo = RecuperPathLogo()
            ElseIf _tipologiaPathLogo = "NoCopia" Then
                ' Convert.ToString turns DBNull into an empty string, so a null or blank path both
                ' produce "".
                If Convert.ToString(dsAZ.Tables(0).Rows(i).Item("PathFileLogo")).Trim = Nothing Then
                    logo = ""
                Else
                    logo = Convert.ToString(dsAZ.Tables(0).Rows(i).Item("PathFileLogo")).Trim()
                End If
            End If
        Next
        ' Demo mode replaces the company name, company data and notes. The notes are assigned
        ' again inside the header loop, so they are also overridden there.
        If verDemoLimitIns = True Then
            corrAzienda = "Software Demo"
            a = "AZIENDA DI PROVA - versione di valutazione" + vbNewLine + "INDIRIZZO - CITTA' -  CAP - versione di valutazione"
            dm = "AZIENDA DI PROVA - versione di valutazione"
            dp = "AZIENDA DI PROVA - versione di valutazione"
        End If
        ' Both instalment blocks are normalised from Nothing to empty strings.
        If par_RataRimLine1 = Nothing Then
            par_RataRimLine1 = ""
        End If
        If par_RataRimLine2 = Nothing Then
            par_RataRimLine2 = ""
        End If
        ' Each parameter name must match a parameter declared in the report definition.
        Dim parDataSource As New List(Of ReportParameter)
        parDataSource.Add(New ReportParameter("par_PathFileLogo", logo))
        parDataSource.Add(New ReportParameter("int_NumDecPrz", SQL_intNumDecPrz()))
        parDataSource.Add(New ReportParameter("int_NumDecTotDoc", SQL_intNumDecTotDoc()))
        parDataSource.Add(New ReportParameter("par_Denominazione", Trim(corrAzienda)))
        parDataSource.Add(New ReportParameter("par_DatiAzienda", Trim(a)))
        parDataSource.Add(New ReportParameter("par_Destinatario", Trim(dd)))
        parDataSource.Add(New ReportParameter("par_Destinazione", Trim(de)))
        parDataSource.Add(New ReportParameter("par_SommaImponibile", dt))
        parDataSource.Add(New ReportParameter("par_SommaImposta", dv))
        parDataSource.Add(New ReportParameter("par_iva", el))
        parDataSource.Add(New ReportParameter("par_DescrizioneIVA", em))
        ' The Boolean is passed where the constructor expects text, so it arrives as "True" or
        ' "False".
        parDataSource.Add(New ReportParameter("par_PrzIvati", bitStampaPrzIvati))
        Dim dsDatiComuni As DataSet = DSTabDocumenti(intIDDOc)
        ' Every parameter inside this loop is added once per header row, all under the same names.
        For dsI As Integer = 0 To dsDatiComuni.Tables(0).Rows.Count - 1
            If dsDatiComuni.Tables(0).Rows(dsI).Item("ModalitàPagamento") Is DBNull.Value Then
                s = ""
            Else
                s = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("ModalitàPagamento"))
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("DescrizioneSpesa") Is DBNull.Value Then
                t = ""
            Else
                t = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("DescrizioneSpesa"))
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("PrezzoSpesa") Is DBNull.Value Then
                x = ""
            Else
                x = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("PrezzoSpesa"))
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("AliqIVASpesa") Is DBNull.Value Then
                ss = ""
            Else
                ss = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("AliqIVASpesa"))
            End If
            Dim par_ID_Dest As Integer
            If Not dsDatiComuni.Tables(0).Rows(dsI).Item("IDDestinazione") Is DBNull.Value Then
                par_ID_Dest = dsDatiComuni.Tables(0).Rows(dsI).Item("IDDestinazione")
            End If
            Dim par_Sconto As String
            If dsDatiComuni.Tables(0).Rows(dsI).Item("Sconto") Is DBNull.Value Then
                par_Sconto = "0"
            Else
                ' A discount of 10 becomes "10%". A null discount becomes "0" without a percent
                ' sign.
                par_Sconto = CStr(dsDatiComuni.Tables(0).Rows(dsI).Item("Sconto") & "%")
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("percSuImponRitAcc") Is DBNull.Value Then
                ' A null base percentage defaults to 100, meaning the whole taxable amount.
                av = 100
            Else
                av = dsDatiComuni.Tables(0).Rows(dsI).Item("percSuImponRitAcc")
            End If
            Dim par_PercRitAcconto As Single
            If dsDatiComuni.Tables(0).Rows(dsI).Item("percRitAcconto") Is DBNull.Value Then
                par_PercRitAcconto = Nothing
            Else
                par_PercRitAcconto = dsDatiComuni.Tables(0).Rows(dsI).Item("percRitAcconto")
            End If
            Dim par_MsgRitAcconto As String
            ' A Single compared with Nothing is compared with 0, so a stored rate of 0 also gives
            ' the bare label "Rit.Acconto ".
            If par_PercRitAcconto = Nothing Then
                par_MsgRitAcconto = "Rit.Acconto "
            Else 'CALCOLO x PERCENTUALE da aplicare sul totale ESCLUSO SPESE e con SCONTO
                Dim sComParziale As Decimal, sComFormatNum As String
                ' The printed base is the full sum of flagged detail lines, and av is shown only
                ' as a label. A rate of 20 with av 100 and a sum of 130 prints "Rit.Acconto
                ' (20%)", then a new line with "sul 100 % di 130.00".
                sComParziale = Sommatoria_RitAcconto
                sComFormatNum = String.Format("{0:N}", sComParziale)  'Formatta con 2 decimali
                par_MsgRitAcconto = "Rit.Acconto (" + CStr(par_PercRitAcconto) + "%)"
                par_MsgRitAcconto = par_MsgRitAcconto + vbNewLine + "sul " + CStr(av) + " % di " + sComFormatNum
            End If
            Dim par_RitAcconto As String
            If dsDatiComuni.Tables(0).Rows(dsI).Item("RitAcconto") Is DBNull.Value Then
                par_RitAcconto = ""
            Else
                ' The stored withholding amount is converted to text as it is, without the
                ' document's decimal setting.
                par_RitAcconto = dsDatiComuni.Tables(0).Rows(dsI).Item("RitAcconto")
            End If
            Dim par_NettoApagare As String
            If dsDatiComuni.Tables(0).Rows(dsI).Item("NettoAPagare") Is DBNull.Value Then
                par_NettoApagare = Nothing
            Else
                par_NettoApagare = dsDatiComuni.Tables(0).Rows(dsI).Item("NettoAPagare")
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("NoteGeneriche") Is DBNull.Value Then
                dm = Nothing
            Else
                dm = dsDatiComuni.Tables(0).Rows(dsI).Item("NoteGeneriche")
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("NotePieDiPagina") Is DBNull.Value Then
                dp = Nothing
            Else
                dp = dsDatiComuni.Tables(0).Rows(dsI).Item("NotePieDiPagina")
            End If
            If dsDatiComuni.Tables(0).Rows(dsI).Item("DataDocumento") Is DBNull.Value Then
                e = Nothing
            Else
                e = dsDatiComuni.Tables(0).Rows(dsI).Item("DataDocumento")
            End If
            ' These columns have no DBNull check. Converting DBNull to String raises
            ' InvalidCastException, so they must hold values.
            c = dsDatiComuni.Tables(0).Rows(dsI).Item("Numerazione")
            k = dsDatiComuni.Tables(0).Rows(dsI).Item("TotaleImponibile")
            o = dsDatiComuni.Tables(0).Rows(dsI).Item("TotaleIVA")
            r = dsDatiComuni.Tables(0).Rows(dsI).Item("TotaleIvato")
            du = dsDatiComuni.Tables(0).Rows(dsI).Item("CausaleTrasporto")
            ' dv was already passed as par_SommaImposta. Reassigning the variable here does not
            ' change that parameter, which keeps the earlier string.
            dv = dsDatiComuni.Tables(0).Rows(dsI).Item("SpedizioneMezzo")
            dw = dsDatiComuni.Tables(0).Rows(dsI).Item("Vettore")
            dx = dsDatiComuni.Tables(0).Rows(dsI).Item("Porto")
            dz = dsDatiComuni.Tables(0).Rows(dsI).Item("ColliAspetto")
            eb = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("Peso"))
            ec = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("ColliNum"))
            ' Transport date and time are assigned only when present, so a null leaves the
            ' previous value in place.
            If Not dsDatiComuni.Tables(0).Rows(dsI).Item("DataTrasporto") Is DBNull.Value Then
                ed = dsDatiComuni.Tables(0).Rows(dsI).Item("DataTrasporto")
            End If
            If Not dsDatiComuni.Tables(0).Rows(dsI).Item("OraTrasporto") Is DBNull.Value Then
                ef = dsDatiComuni.Tables(0).Rows(dsI).Item("OraTrasporto")
            End If
            ' e holds the date converted to text with the current culture, and Trim of Nothing
            ' yields an empty string.
            parDataSource.Add(New ReportParameter("par_DataDoc", Trim(e)))
            parDataSource.Add(New ReportParameter("par_NumDocumento", Trim(c)))
            parDataSource.Add(New ReportParameter("valTotImponibile", k))
            parDataSource.Add(New ReportParameter("valTotIVA", o))
            parDataSource.Add(New ReportParameter("valTotIvato", r))
            parDataSource.Add(New ReportParameter("par_ModalitàPagamento", s))
            parDataSource.Add(New ReportParameter("par_DescrizioneSpesa", t))
            parDataSource.Add(New ReportParameter("par_PrezzoSpesa", x))
            parDataSource.Add(New ReportParameter("par_AliqIvaSpesa", ss))
            parDataSource.Add(New ReportParameter("par_Sconto", par_Sconto))
            parDataSource.Add(New ReportParameter("par_PercRitAcconto", Convert.ToString(par_PercRitAcconto)))
            parDataSource.Add(New ReportParameter("par_RitAcconto", par_RitAcconto))
            parDataSource.Add(New ReportParameter("par_NettoAPagare", par_NettoApagare))
            parDataSource.Add(New ReportParameter("par_MsgRitAcconto", par_MsgRitAcconto))

            ' This override has to come after the header values are read. Otherwise the
            ' NoteGeneriche and NotePieDiPagina columns would replace the demo text set earlier.
            If verDemoLimitIns = True Then
                dm = "AZIENDA DI PROVA - versione di valutazione"
                dp = "AZIENDA DI PROVA - versione di valutazione"
            End If
            parDataSource.Add(New ReportParameter("par_NoteGeneriche", dm))
            parDataSource.Add(New ReportParameter("par_NotePieDiPagina", dp))
            REM Veicolo
            Dim par_Marca As String
            ' Vehicle fields are read without null checks, so a DBNull in any of these columns
            ' fails the String conversion.
            par_Marca = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("Marca")).ToString()
            Dim par_ModelloVeicolo As String
            par_ModelloVeicolo = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("ModelloAutomezzo")).ToString()
            Dim par_Targa As String
            par_Targa = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("Targa")).ToString()
            Dim par_Telaio As String
            par_Telaio = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("Telaio")).ToString()
            Dim par_KmPercorsi As String
            par_KmPercorsi = Trim(dsDatiComuni.Tables(0).Rows(dsI).Item("KmPercorsi")).ToString()
            parDataSource.Add(New ReportParameter("par_Marca", par_Marca))
            parDataSource.Add(New ReportParameter("par_ModelloVeicolo", par_ModelloVeicolo))
            parDataSource.Add(New ReportParameter("par_Targa", par_Targa))
            parDataSource.Add(New ReportParameter("par_Telaio", par_Telaio))
            parDataSource.Add(New ReportParameter("par_KmPercorsi", par_KmPercorsi))
        Next
        ' The list holds the general parameters first, then one block per header row, in the order
        ' they were added.
        Return parDataSource
    End Function

#End Region

End Module
