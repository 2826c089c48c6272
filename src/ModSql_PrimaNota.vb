Module ModSql_PrimaNota
    ''' <summary>
    ''' Builds the VAT schedule for one year from two sources joined by UNION: accounting entries in
    ''' TabPrimaNotaContabile that carry a VAT code, and documents of types 2, 8, 9, 12, 3, 10 and
    ''' 13 in TabDocumenti, with the secondary-numbering filter applied to the documents only. The
    ''' result comes back as table TblPrimaNota.
    ''' </summary>
    Public Function FiltroScadenzarioIVA(intAnnoDoc As Integer, strNumSec As String) As DataSet
        Dim Str_Filtro As New System.Text.StringBuilder
        Dim Str_Filtro_TabDocum As New System.Text.StringBuilder
        Dim strSQL As String
        Dim ControlloNumSec As String

        'Se NumSec = Tutti non inserre nessun filtro
        'Se ContumSec = "Con Numer.Sec." allora inserisci Filtro NumSec IS NOT NULL (Solo nella TabellaTabDocumenti)
        ' Se ContumSec = "Senza Numer.Sec." allora inserisci Filtro NumSec IS NULL (Solo nella TabellaTabDocumenti)
        If Len2(strNumSec) <> 0 Then
            ' strNumSec has three meanings: "con Numer.Sec." keeps documents that have any
            ' secondary numbering, "senza Numer.Sec." keeps those without one, and any other
            ' non-empty text must equal NumSec. When strNumSec is empty, ControlloNumSec stays
            ' Nothing, which the & operator treats as an empty string, so no NumSec condition is
            ' added.
            If strNumSec = "con Numer.Sec." Then
                ControlloNumSec = "AND TabDocumenti.NumSec IS NOT NULL "
            ElseIf strNumSec = "senza Numer.Sec." Then
                ControlloNumSec = "AND TabDocumenti.NumSec IS NULL "
            Else
                ' The value goes through Apici before it is placed between the quotes of the SQL
                ' literal.
                ControlloNumSec = "AND TabDocumenti.NumSec = '" & Apici(strNumSec) & "' "
            End If
        End If

        ' For a year Y this appends " AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = 'Y')"; SQL
        ' Server converts the quoted year to a number to compare it with the DATEPART result.
        Str_Filtro.Append(" AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & intAnnoDoc & "')")
        ' The NumSec condition comes first, so the whole document filter is a run of AND clauses
        ' that can be pasted after each document-type test below.
        Str_Filtro_TabDocum.Append(ControlloNumSec & " AND (DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoDoc & "')")

        ' Both branches must keep the same column count and order, because the output takes its
        ' names from the first branch: IDDocumento lands in IDPrimaNotaContabile, DataDocumento in
        ' Data, DescrizioneDoc in Operazione, NettoAPagare in ImportoDoc, TotaleIVA in ImportoIva
        ' and TotaleImponibile in ImportoImponibile. The '' columns fill fields that exist in only
        ' one table. Since AND binds tighter than OR, the document filter is repeated after each
        ' type test so that it applies to every type, and UNION removes identical rows from the
        ' combined result.
        strSQL = "SELECT IDPrimaNotaContabile, " &
                                    "Data, " &
                                    "DataFattFornitore, " &
                                    "Operazione, " &
                                    "ImportoDoc, " &
                                    "ImportoIva, " &
                                    "ImportoImponibile, " &
                                    "TipoDocumento, " &
                                    "Anno, " &
                                    "IDCodiceIva, " &
                                    "Tipologia," &
                                    "'' AS NumSec," &
                                    "'' AS IvaSospesa" &
                            " FROM TabPrimaNotaContabile " &
                        " WHERE (IDCodiceIva <> 0) " & Str_Filtro.ToString.Substring(0) &
                        "UNION " &
                        "SELECT  IDDocumento, " &
                                "DataDocumento, " &
                                "DataFattFornitore, " &
                                "DescrizioneDoc, " &
                                "NettoAPagare, " &
                                "TotaleIVA, " &
                                "TotaleImponibile, " &
                                "TipoDocumento, " &
                                "AnnoDocumento ," &
                                "'' AS IDCodiceIva, " &
                                "'' AS Tipologia, " &
                                "NumSec, " &
                                "IvaSospesa" &
                            " FROM  TabDocumenti" &
                        " WHERE (TipoDocumento = 2) " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 8)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 9)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 12)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 3)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 10)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 13)  " & Str_Filtro_TabDocum.ToString.Substring(0)

        Dim ds_Primanota As New DataSet
        ' The empty DataSet created above is replaced by the one that cl._DataSet returns.
        ds_Primanota = cl._DataSet(strSQL, "TblPrimaNota")

        Return ds_Primanota
    End Function

    ''' <summary>
    ''' Builds the same VAT ledger over a chosen period: StrPeriodo selects today, the current
    ''' month, one year or a date range. The FiltroData helpers build the matching date condition
    ''' once for each table, and the NumSec condition is then added to the document branch only.
    ''' </summary>
    Public Function SQL_DSTabPrimaNotaIva(StrPeriodo As String, Data_Inizio As Date, Data_fine As Date, intAnnoDoc As Integer, strIDAnagrafica As String, strNominativo As String, strNumSec As String) As DataSet
        Dim Str_Filtro As New System.Text.StringBuilder
        Dim Str_Filtro_TabDocum As New System.Text.StringBuilder
        Dim strSQL As String = ""

        ' Day, month and year all come from this single Date.Today reading, so the GiornoCorr and
        ' MeseCorr filters stay consistent with each other within one call.
        Dim oggi As Date = Date.Today
        Dim meseCorrente As Integer = oggi.Month
        Dim annoCorrente As Integer = oggi.Year
        Dim ControlloNumSec As String = ""

        'Se NumSec = Tutti non inserre nessun filtro
        'Se ContumSec = "Con Numer.Sec." allora inserisci Filtro NumSec IS NOT NULL (Solo nella TabellaTabDocumenti)
        ' Se ContumSec = "Senza Numer.Sec." allora inserisci Filtro NumSec IS NULL (Solo nella TabellaTabDocumenti)
        If Len2(strNumSec) <> 0 Then
            ' Same three cases as in FiltroScadenzarioIVA, but each condition starts with a space
            ' so it can be appended directly after the date filter. An empty strNumSec leaves
            ' ControlloNumSec as "", so no condition is added.
            Select Case strNumSec
                Case "con Numer.Sec."
                    ControlloNumSec = " AND TabDocumenti.NumSec IS NOT NULL "
                Case "senza Numer.Sec."
                    ControlloNumSec = " AND TabDocumenti.NumSec IS NULL "
                Case Else
                    ControlloNumSec = " AND TabDocumenti.NumSec = '" & Apici(strNumSec) & "' "
            End Select
        End If

        '------------------- Select Periodo

        Select Case StrPeriodo
            ' GiornoCorr and MeseCorr always use today's date, so intAnnoDoc and the two date
            ' parameters are ignored in these cases.
            Case "GiornoCorr"

                Str_Filtro.Append(FiltroDataGiorno("TabPrimaNotaContabile.Data", oggi))

                Str_Filtro_TabDocum.Append(FiltroDataGiorno("TabDocumenti.DataDocumento", oggi))


            Case "MeseCorr"

                Str_Filtro.Append(FiltroDataMese("TabPrimaNotaContabile.Data", annoCorrente, meseCorrente))

                Str_Filtro_TabDocum.Append(FiltroDataMese("TabDocumenti.DataDocumento", annoCorrente, meseCorrente))

            Case "PerAnno"
                Dim annoFiltro As Integer = intAnnoDoc
                ' An intAnnoDoc of 0 counts as no year chosen, so the filter falls back to the
                ' year of Date.Today; any other value is passed through as the year to filter on.
                If annoFiltro = 0 Then
                    annoFiltro = annoCorrente
                End If

                Str_Filtro.Append(FiltroDataAnno("TabPrimaNotaContabile.Data", annoFiltro))

                Str_Filtro_TabDocum.Append(FiltroDataAnno("TabDocumenti.DataDocumento", annoFiltro))

            Case "PerDate"
                ' .Date drops the time of day from both bounds before they are checked and handed
                ' to FiltroDataDaA.
                Dim dataInizio As Date = Data_Inizio.Date
                Dim dataFine As Date = Data_fine.Date

                ' A start after the end raises an exception before any SQL runs; equal dates pass
                ' the check.
                If dataInizio > dataFine Then
                    Throw New Exception("La data inizio non può essere maggiore della data fine.")
                End If
                Str_Filtro.Append(FiltroDataDaA("TabPrimaNotaContabile.Data", dataInizio, dataFine))
                Str_Filtro_TabDocum.Append(FiltroDataDaA("TabDocumenti.DataDocumento", dataInizio, dataFine))

        End Select


        ' The NumSec condition goes after the period filter and only into the document branch. If
        ' StrPeriodo matches none of the four cases, no date filter is built, so every VAT entry
        ' and every document of the listed types that passes the NumSec condition is returned.
        Str_Filtro_TabDocum.Append(ControlloNumSec)

        ' The columns map as in FiltroScadenzarioIVA, but the document types are listed once with
        ' IN, so the filter string is appended only once. UNION ALL keeps every row, including
        ' rows that are identical, instead of removing duplicates.
        strSQL = "SELECT IDPrimaNotaContabile, " &
                                    "Data, " &
                                    "DataFattFornitore, " &
                                    "Operazione, " &
                                    "ImportoDoc, " &
                                    "ImportoIva, " &
                                    "ImportoImponibile, " &
                                    "TipoDocumento, " &
                                    "Anno, " &
                                    "IDCodiceIva, " &
                                    "Tipologia, " &
                                    "'' AS NumSec, " &
                                    "'' AS IvaSospesa" &
                            " FROM TabPrimaNotaContabile" &
                        " WHERE IDCodiceIva <> 0 " & Str_Filtro.ToString &
                        " UNION ALL " &
                        "SELECT IDDocumento, " &
                                "DataDocumento, " &
                                "DataFattFornitore, " &
                                "DescrizioneDoc, " &
                                "NettoAPagare, " &
                                "TotaleIVA, " &
                                "TotaleImponibile, " &
                                "TipoDocumento, " &
                                "AnnoDocumento, " &
                                "'' AS IDCodiceIva, " &
                                "'' AS Tipologia, " &
                                "NumSec, " &
                                "IvaSospesa" &
                            " FROM TabDocumenti" &
                        " WHERE TipoDocumento IN (2, 8, 9, 12, 3, 10, 13) " & Str_Filtro_TabDocum.ToString

        ' The result table is named TblPrimaNota, the same name FiltroScadenzarioIVA uses, so both
        ' queries produce the same table shape and name.
        Return cl._DataSet(strSQL, "TblPrimaNota")

    End Function

    ''' <summary>
    ''' A period-based VAT ledger built like FiltroScadenzarioIVA, with the filter repeated after
    ''' each OR type test and the branches joined by UNION, but with the date conditions written
    ''' inline with DATEPART and FormattaDataISO instead of the FiltroData helpers.
    ''' </summary>
    Public Function oldSQL_DSTabPrimaNotaIva(StrPeriodo As String, Data_Inizio As Date, Data_fine As Date, intAnnoDoc As Integer, strIDAnagrafica As String, strNominativo As String, strNumSec As String) As DataSet
        Dim Str_Filtro As New System.Text.StringBuilder
        Dim Str_Filtro_TabDocum As New System.Text.StringBuilder
        Dim strSQL As String
        Dim intGiornoCorr, intMeseCorr, intAnnoCorr As Integer
        Dim ControlloNumSec As String

        'Se NumSec = Tutti non inserre nessun filtro
        'Se ContumSec = "Con Numer.Sec." allora inserisci Filtro NumSec IS NOT NULL (Solo nella TabellaTabDocumenti)
        ' Se ContumSec = "Senza Numer.Sec." allora inserisci Filtro NumSec IS NULL (Solo nella TabellaTabDocumenti)
        intGiornoCorr = DataNow.Day()
        intMeseCorr = DataNow.Month()
        intAnnoCorr = DataNow.Year()

        ' Same three-way NumSec choice as FiltroScadenzarioIVA. The condition has no leading
        ' space, so it depends on the text before it ending in a space, as "(TipoDocumento = n) "
        ' does.
        If Len2(strNumSec) <> 0 Then
            If strNumSec = "con Numer.Sec." Then
                ControlloNumSec = "AND TabDocumenti.NumSec IS NOT NULL "
            ElseIf strNumSec = "senza Numer.Sec." Then
                ControlloNumSec = "AND TabDocumenti.NumSec IS NULL "
            Else
                ControlloNumSec = "AND TabDocumenti.NumSec = '" & Apici(strNumSec) & "' "
            End If
        End If

        '------------------- Select Periodo

        Select Case StrPeriodo
            Case "GiornoCorr"

                ' Today is matched by comparing day, month and year separately: on day 5 of month
                ' M in year Y, all three DATEPART tests must equal 5, M and Y.
                Str_Filtro.Append(" AND (DATEPART(DAY, TabPrimaNotaContabile.Data) = '" & intGiornoCorr & "')" &
                                   " AND (DATEPART(month, TabPrimaNotaContabile.Data) = '" & intMeseCorr & "')" &
                                   " AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & intAnnoCorr & "')")

                ' ControlloNumSec is placed before the date conditions, so each repeated copy of
                ' the document filter carries both the NumSec and the period tests.
                Str_Filtro_TabDocum.Append(ControlloNumSec &
                                            " AND (DATEPART(DAY, TabDocumenti.DataDocumento) = '" & intGiornoCorr & "')" &
                                            " AND (DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & "')" &
                                            " AND (DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "')")

            Case "MeseCorr"

                Str_Filtro.Append(" AND (DATEPART(month, TabPrimaNotaContabile.Data) = '" & intMeseCorr & "')" &
                                   " AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & intAnnoCorr & "')")

                Str_Filtro_TabDocum.Append(ControlloNumSec &
                                            " AND (DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & "')" &
                                            " AND (DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "')")
            Case "PerAnno"

                ' The year compared here is intAnnoDoc; when it is 0, intAnnoCorr taken from DataNow is used.
                Dim annoFiltro As Integer = If(intAnnoDoc = 0, intAnnoCorr, intAnnoDoc)
                Str_Filtro.Append(" AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & annoFiltro & "')")

                Str_Filtro_TabDocum.Append(ControlloNumSec & " AND (DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & annoFiltro & "')")

            Case "PerDate"

                ' FormattaDataISO turns each bound into the string compared with the column. Both
                ' ends use >= and <=, so rows on the bounds are included. There is no order check
                ' here, so a start after the end matches no rows rather than raising an error.
                Str_Filtro.Append(" AND (TabPrimaNotaContabile.Data >= '" & FormattaDataISO(Data_Inizio) & "')" &
                                   " AND (TabPrimaNotaContabile.Data <= '" & FormattaDataISO(Data_fine) & "')")
                Str_Filtro_TabDocum.Append(ControlloNumSec &
                                           " AND (TabDocumenti.DataDocumento >= '" & FormattaDataISO(Data_Inizio) & "')" &
                                           " AND (TabDocumenti.DataDocumento <= '" & FormattaDataISO(Data_fine) & "')")

        End Select


        ' Because each OR branch repeats the full filter string, every document type receives both
        ' the period and the NumSec conditions.
        strSQL = "SELECT IDPrimaNotaContabile, " &
                                    "Data, " &
                                    "DataFattFornitore, " &
                                    "Operazione, " &
                                    "ImportoDoc, " &
                                    "ImportoIva, " &
                                    "ImportoImponibile, " &
                                    "TipoDocumento, " &
                                    "Anno, " &
                                    "IDCodiceIva, " &
                                    "Tipologia," &
                                    "'' AS NumSec," &
                                    "'' AS IvaSospesa" &
                            " FROM TabPrimaNotaContabile " &
                        " WHERE (IDCodiceIva <> 0) " & Str_Filtro.ToString.Substring(0) &
                        "UNION " &
                        "SELECT  IDDocumento, " &
                                "DataDocumento, " &
                                "DataFattFornitore, " &
                                "DescrizioneDoc, " &
                                "NettoAPagare, " &
                                "TotaleIVA, " &
                                "TotaleImponibile, " &
                                "TipoDocumento, " &
                                "AnnoDocumento ," &
                                "'' AS IDCodiceIva, " &
                                "'' AS Tipologia, " &
                                "NumSec, " &
                                "IvaSospesa" &
                            " FROM  TabDocumenti" &
                        " WHERE (TipoDocumento = 2) " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 8)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 9)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 12)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 3)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 10)  " & Str_Filtro_TabDocum.ToString.Substring(0) & " OR (TipoDocumento = 13)  " & Str_Filtro_TabDocum.ToString.Substring(0)
        Return cl._DataSet(strSQL, "TblPrimaNota")

    End Function

End Module
