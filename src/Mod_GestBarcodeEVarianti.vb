' Creates and looks up barcodes in BARCODE_VARIANTI and ARTICOLI, and reads stock totals from
' MovimentazioneArticoli. Article barcodes come from a counter plus the default type in
' TabTipiBarcode. Variant barcodes come from the article ID, the colour ID and the column position
' of a size in TabTaglie. Both kinds are zero-padded with CompletaCampiBarcodeEAN13, prefixed with
' DataNow.Year and given a checksum where the type uses one. They are then regenerated in a loop
' until SQL_verEsistenzaBarcode reports no clash. InserisciVarianteColoreDopoCaricoMerce drives
' the variant path, inserting one row per filled size column.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Module Mod_GestBarcodeEVarianti
    ''' <summary>
    ''' Returns True when at least one variant row exists for the article and colour pair, by
    ''' comparing the scalar count with zero.
    ''' </summary>
    Public Function VerificaEsistenzaCOloreInTab(ByVal intIDArt As Integer, ByVal intIDCol As Integer) As Boolean
        Dim strSql As String
        strSql = "SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE (IDArticolo = '" & intIDArt & "') AND (IDColore = '" & intIDCol & "')"
        If cl._sqlScalar_int(strSql, Nothing) > 0 Then
            VerificaEsistenzaCOloreInTab = True
        Else
            VerificaEsistenzaCOloreInTab = False
        End If
    End Function
    ''' <summary>
    ''' Only the number used to build the barcode, intIDArtBarcode, is bumped on each clash; the
    ''' inserted row still stores the real intIDArt. For example, if the code built from article 45
    ''' already exists, generation retries with 46, then 47, and so on.
    ''' </summary>
    Public Sub insInARTICOLI_VARIANTI(ByVal intIDColore As Integer, ByVal intIDtaglia As Integer, ByVal strCOlore As String, ByVal strTaglia As String, ByVal intIDArt As Integer)
        Dim strSql As String
        Dim strbarcode As String
        Dim intIDArtBarcode As Integer = intIDArt
        strbarcode = GeneraBarcodePerVarianti(intIDArtBarcode, intIDColore, intIDtaglia, strTaglia)
        While SQL_verEsistenzaBarcode(strbarcode, Nothing)
            intIDArtBarcode = intIDArtBarcode + 1
            strbarcode = GeneraBarcodePerVarianti(intIDArtBarcode, intIDColore, intIDtaglia, strTaglia)
        End While
        ' GeneraBarcodePerVarianti returns Nothing for an over-long code. SQL_verEsistenzaBarcode
        ' returns False for Nothing, so the loop ends and this check stops the insert.
        If strbarcode Is Nothing Then Exit Sub
        strSql = "INSERT INTO BARCODE_VARIANTI ([IDArticolo], [IDColore], [IDTaglia], [Colore], [Taglia], [Barcode]) VALUES (@IDArticolo, @IDColore, @IDTaglia, @Colore, @Taglia, @Barcode) "
        Using con As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strSql, con)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArt)
            cmd.Parameters.AddWithValue("@IDColore", intIDColore)
            cmd.Parameters.AddWithValue("@IDTaglia", intIDtaglia)
            cmd.Parameters.AddWithValue("@Colore", strCOlore)
            cmd.Parameters.AddWithValue("@Taglia", strTaglia)
            cmd.Parameters.AddWithValue("@Barcode", strbarcode)
            con.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            con.Close()
        End Using
    End Sub
    Public Function RecuperaIDArtDaBarcode(ByVal strBarcode As String) As Integer
        Dim strsql As String
        ' The barcode is passed through Apici and then Trim before being quoted into the query.
        ' The IDArticolo found in BARCODE_VARIANTI is returned.
        strsql = "SELECT IDArticolo FROM BARCODE_VARIANTI WHERE Barcode = '" & Trim(Apici(strBarcode)) & "'"
        RecuperaIDArtDaBarcode = cl._sqlScalar_int(strsql, Nothing)
    End Function
    ''' <summary>
    ''' Nothing or empty input returns False without a query, because the result is never assigned
    ''' on that path. When strIDArticolo is given, that article's own rows are excluded, so a
    ''' barcode it already holds is not reported as taken.
    ''' </summary>
    Public Function SQL_verEsistenzaBarcode(ByVal strBarcode As String, Optional ByVal strIDArticolo As String = Nothing) As Boolean
        Dim strSql As String
        Dim strStr2 As New StringBuilder
        Dim intIDArticolo As Integer
        If Not (Len2(strBarcode) = 0 Or strBarcode = Nothing) Then
            If strIDArticolo <> Nothing Then
                intIDArticolo = Convert.ToInt32(strIDArticolo)
                strStr2.Append(" AND (IDArticolo <> '" & intIDArticolo & "')")
            End If
            strSql = " SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE Barcode = '" & Trim(Apici(strBarcode)) & "' " & strStr2.ToString.Substring(0)
            Dim bol As Boolean
            Dim intcount As Integer
            intcount = cl._sqlScalar_int(strSql, Nothing)
            ' A zero count falls through and returns False; any match returns True immediately.
            If intcount = 0 Then
                bol = False
            Else
                bol = True
                SQL_verEsistenzaBarcode = True
                Exit Function
            End If
            If bol = False Then
                SQL_verEsistenzaBarcode = False
            Else
                SQL_verEsistenzaBarcode = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the matching variant rows in a table named BARCODE_VARIANTI, optionally leaving out
    ''' one article's rows. Unlike SQL_verEsistenzaBarcode, an empty barcode is still queried.
    ''' </summary>
    Public Function DsQueryUnioneBarcode(ByVal strBarcode As String, Optional ByVal strIDArticolo As String = Nothing) As DataSet
        Dim strSql As String
        Dim strStr2 As New StringBuilder
        Dim intIDArticolo As Integer
        If strIDArticolo <> Nothing Then
            intIDArticolo = Convert.ToInt32(strIDArticolo)
            strStr2.Append(" AND (IDArticolo <> '" & intIDArticolo & "')")
        End If
        strSql = "SELECT IDArticolo, Barcode, IDColore, Colore, IDTaglia, Taglia, NPezzi FROM BARCODE_VARIANTI WHERE (Barcode = '" & Trim(Apici(strBarcode)) & "')" & strStr2.ToString.Substring(0)
        Return cl._DataSet(strSql, "BARCODE_VARIANTI")
    End Function
    ''' <summary>
    ''' Fetches the colour description and the TabTaglie row for the size set, then inserts one
    ''' variant per qualifying column. Every call passes the same intIDtaglia, and the barcodes
    ''' still differ per size because GeneraBarcodePerVarianti uses the column position of each size
    ''' text.
    ''' </summary>
    Public Sub InserisciVarianteColoreDopoCaricoMerce(ByVal intIDColore As Integer, ByVal intIDtaglia As Integer, ByVal intIDArticolo As Integer)
        Dim strcolore As String
        strcolore = cl.sqlScalar_str("SELECT DescrizioneColore FROM TabColori WHERE IDColore ='" & intIDColore & "'")
        Dim strTaglia As String
        Dim ds As DataSet = MosSQL_tabelle.SQL_DSTabTaglie("WHERE IDTaglia ='" & intIDtaglia & "'", Nothing)
        ' Comparing Rows.Count with Nothing is a comparison with zero, so an unknown size set
        ' inserts nothing and shows no warning.
        If ds.Tables("TabTaglie").Rows.Count <> Nothing Then
            For Each col As DataColumn In ds.Tables("TabTaglie").Columns
                ' Columns with ordinals 0 and 1 are skipped; only later columns whose text is
                ' non-empty produce a variant.
                If col.Ordinal > 1 Then
                    If ds.Tables(0).Rows(0)(col.ColumnName).ToString IsNot DBNull.Value AndAlso Len2(ds.Tables(0).Rows(0)(col.ColumnName).ToString) <> Nothing Then
                        strTaglia = ds.Tables(0).Rows(0)(col.ColumnName).ToString
                        insInARTICOLI_VARIANTI(intIDColore, intIDtaglia, strcolore, strTaglia, intIDArticolo)
                    End If
                End If
            Next
            ' strTaglia is still Nothing only when no column qualified, and that case triggers the
            ' warning.
            If strTaglia = Nothing Then
                MessageBox.Show("Non sono state inserite Taglie")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Totals Caricato minus Scaricato per article, colour, size and company, keeping only the
    ''' company in intIDAziendaCorrente. For example, "12" adds AND (IDArticolo = '12') to the
    ''' HAVING clause, while Nothing or empty keeps every article.
    ''' </summary>
    Public Function SQL_DSMovColori(ByVal strIntIDArticolo As String, ByVal strOrdinaPer As String) As DataSet
        Dim strStr2 As New StringBuilder
        Dim intIDArticolo As Integer
        If strIntIDArticolo <> Nothing Then
            intIDArticolo = Convert.ToInt32(strIntIDArticolo)
            strStr2.Append(" AND (IDArticolo = '" & intIDArticolo & "') ")
        End If
        Dim strConsulta As String
        ' The HAVING filter works because IDAzienda and IDArticolo are grouping columns.
        ' strOrdinaPer is appended verbatim at the end, so it must be empty or a complete trailing
        ' clause such as an ORDER BY.
        strConsulta = "SELECT IDArticolo, SUM(Caricato - Scaricato) AS Giacenza, " & _
                  " Colore, IDTaglia, IDColore, IDAzienda FROM MovimentazioneArticoli GROUP BY IDArticolo, " & _
                  " Colore, IDTaglia, IDColore, IDAzienda" & _
                  " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') " & strStr2.ToString.Substring(0) & " " & strOrdinaPer
        Dim dtset As DataSet
        Using cnSQL As New SqlConnection(strConnServer)
            Dim dbAdp As New SqlDataAdapter(strConsulta, cnSQL)
            dtset = New DataSet
            cnSQL.Open()
            dbAdp.Fill(dtset, "MovimentazioneArticoli")
            cnSQL.Close()
        End Using
        Return dtset
    End Function
    Public Function SQL_DSMovTaglie(ByVal strIntIDArticolo As String, ByVal strOrdinaPer As String) As DataSet
        Dim strStr2 As New StringBuilder
        Dim intIDArticolo As Integer
        If strIntIDArticolo <> Nothing Then
            intIDArticolo = Convert.ToInt32(strIntIDArticolo)
            strStr2.Append(" AND (IDArticolo = '" & intIDArticolo & "') ")
        End If
        Dim strConsulta As String
        ' Same as SQL_DSMovColori, but also returns the separate loaded and unloaded sums and
        ' groups by Taglia too. Rows sharing an IDTaglia but differing in Taglia text therefore
        ' stay separate.
        strConsulta = "SELECT IDArticolo, SUM(Caricato - Scaricato) AS Giacenza, SUM(Caricato) AS Carico," & _
                      " SUM(Scaricato) AS Scarico ," & _
                      "Colore, IDTaglia, Taglia, IDColore, IDAzienda" & _
                      " FROM MovimentazioneArticoli GROUP BY IDArticolo, " & _
                      " Colore, IDTaglia, IDColore, IDAzienda, Taglia" & _
                      " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') " & strStr2.ToString.Substring(0) & " " & strOrdinaPer
        Dim dtset As DataSet
        Dim cnSQL As New SqlConnection(strConnServer)
        Dim dbAdp As New SqlDataAdapter(strConsulta, cnSQL)
        dtset = New DataSet
        cnSQL.Open()
        dbAdp.Fill(dtset, "MovimentazioneArticoli")
        cnSQL.Close()
        Return dtset
    End Function

    ''' <summary>
    ''' When the new barcode differs, deletes the image StartupPath\ArchivioBarcode\&lt;old
    ''' barcode&gt;.jpg. The old value is read from ARTICOLI, so this must run before the article
    ''' row is saved with the new barcode; afterwards the two would match and nothing would be
    ''' deleted.
    ''' </summary>
    Public Sub ProcedAggiornImgBarcode(ByVal intIDArticolo As Integer, ByVal strBarcodeNew As String)
        If VerificaBarcodeModificato(intIDArticolo, strBarcodeNew) = True Then
            Dim strBarcodeOld As String
            strBarcodeOld = cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'")
            Dim strPath As String
            strPath = Application.StartupPath & "\ArchivioBarcode\" & strBarcodeOld & ".jpg"
            If IO.File.Exists(strPath) Then
                IO.File.Delete(strPath)

            End If

        End If
    End Sub
    Public Function VerificaBarcodeModificato(ByVal intIDArticolo As Integer, ByVal strBarcode As String) As Boolean
        Dim StrBarcodeInTab As String
        ' VB string comparison treats Nothing and "" as equal, so a missing stored barcode and an
        ' empty new one count as unchanged.
        StrBarcodeInTab = cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'")
        If StrBarcodeInTab <> strBarcode Then
            VerificaBarcodeModificato = True
        Else
            VerificaBarcodeModificato = False
        End If
    End Function
    Public Function AutoGeneraBarcode(ByVal intLastCountBarcode As Integer) As String

        Dim strFinale As String
        Dim StrTipoBarcodeScelto As String
        ' True concatenates as the text 'True', which is matched against the predefinito column to
        ' pick the default barcode type.
        StrTipoBarcodeScelto = cl.sqlScalar_str("SELECT Tipo FROM TabTipiBarcode WHERE predefinito = '" & True & "' ")

        ' For an Integer, Nothing is 0, so both tests catch the same case. The counter then starts
        ' from TAB_PARAMETRI.LastCountBarcode plus one.
        If intLastCountBarcode = Nothing Or intLastCountBarcode = 0 Then
            Dim strSql As String
            strSql = "SELECT LastCountBarcode FROM TAB_PARAMETRI"
            intLastCountBarcode = cl._sqlScalar_intAllDB(strSql) + 1
        End If
        strFinale = GeneraBarcode_PerArticoli(intLastCountBarcode, StrTipoBarcodeScelto)

        ' The counter keeps rising until the generated code is not found in BARCODE_VARIANTI. The
        ' counter value reached is not stored back by this function.
        While SQL_verEsistenzaBarcode(strFinale, Nothing)
            intLastCountBarcode = intLastCountBarcode + 1
            strFinale = GeneraBarcode_PerArticoli(intLastCountBarcode, StrTipoBarcodeScelto)
        End While
        Return Trim(strFinale)
    End Function
    ''' <summary>
    ''' For "EAN 13", a counter shorter than 12 characters is zero-padded to 8, prefixed with
    ''' DataNow.Year and followed by the ChecksumEAN13 result. For example, 57 becomes the year plus
    ''' 00000057, which is 12 characters when the year has four digits, then 13 with the checksum. A
    ''' 12-character counter only gets the checksum, and a longer one warns and returns Nothing.
    ''' "CODE128 B" gets the same padding and year but no checksum, and any other type returns
    ''' Nothing.
    ''' </summary>
    Public Function GeneraBarcode_PerArticoli(ByVal intLastCountBarcode As Integer, ByVal strTipoBarcode As String) As String
        Dim strTop As String
        Dim intCount As Integer
        Dim intcheckSum As Integer
        Dim barcode As New EAN13
        If strTipoBarcode = "EAN 13" Then
            strTop = CStr(intLastCountBarcode)
            If Len2(strTop) < (12) Then
                intCount = strTop.Length
                strTop = DataNow.Year & CompletaCampiBarcodeEAN13(intCount, 8, strTop)
                intcheckSum = barcode.ChecksumEAN13(strTop)
                strTop = strTop & intcheckSum
            ElseIf Len2(strTop) = 12 Then
                intcheckSum = barcode.ChecksumEAN13(strTop)
                strTop = strTop & intcheckSum
            Else
                MessageBox.Show("Barcode non corretto!", "Attenzione2", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function
            End If
        ElseIf strTipoBarcode = "CODE128 B" Then
            strTop = CStr(intLastCountBarcode)
            intCount = strTop.Length
            strTop = DataNow.Year & CompletaCampiBarcodeEAN13(intCount, 8, strTop)
        End If
        GeneraBarcode_PerArticoli = strTop
    End Function
    ''' <summary>
    ''' Concatenates article ID, colour ID and the size's column position, in that order. For
    ''' example, 45, 3 and 2 give 4532, padded to 00004532, prefixed with the year, cut to its last
    ''' 12 characters and completed with the checksum. From 9 to 11 characters there is no padding,
    ''' so Substring trims leading year digits to keep 12. Exactly 12 characters get only the
    ''' checksum, and more than 12 warn and return Nothing.
    ''' </summary>
    Public Function GeneraBarcodePerVarianti(ByVal intIDArt As Integer, ByVal intIDColore As Integer, ByVal intIDTaglia As Integer, ByVal strTaglia As String) As String
        Dim strTop As String
        Dim intCount As Integer
        Dim intNuovoCOunt As Integer
        Dim intcheckSum As Integer
        Dim barcode As New EAN13

        intNuovoCOunt = RecuperaNUmeroColonna(intIDTaglia, strTaglia)
        strTop = CStr(intIDArt) & CStr(intIDColore) & CStr(intNuovoCOunt)

        If Len2(strTop) < (12) Then
            intCount = strTop.Length
            strTop = DataNow.Year & CompletaCampiBarcodeEAN13(intCount, 8, strTop)
            strTop = strTop.Substring(strTop.Length - 12)
            intcheckSum = barcode.ChecksumEAN13(strTop)
            strTop = strTop & intcheckSum
        ElseIf Len2(strTop) = 12 Then
            intcheckSum = barcode.ChecksumEAN13(strTop)
            strTop = strTop & intcheckSum
        Else
            MessageBox.Show("Barcode non corretto!", "Attenzione2", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If


        GeneraBarcodePerVarianti = strTop
    End Function
    ' TROVA NUMERO COLONNA IN TAB TAGLIE
    Public Function RecuperaNUmeroColonna(ByVal intIDTaglia As Integer, ByVal strTagliaSelez As String) As Integer
        ' Scans every column of the first TabTaglie row, including the first two, and returns the
        ' ordinal of the first one whose text equals strTagliaSelez exactly. With no row or no
        ' match, intIndex stays 0, so every such size contributes 0 to the variant barcode.
        Dim intIndex As Integer
        Dim dsTaglie As DataSet = MosSQL_tabelle.SQL_DSTabTaglie("WHERE IDTaglia ='" & intIDTaglia & "'", Nothing)
        If dsTaglie.Tables("TabTaglie").Rows.Count <> Nothing Then
            For Each col As DataColumn In dsTaglie.Tables("TabTaglie").Columns
                Dim strNomeCol As String = col.ColumnName
                Dim intOrdin As Integer = col.Ordinal
                Dim strTagliaRow As String
                strTagliaRow = dsTaglie.Tables(0).Rows(0)(col.ColumnName).ToString
                If strTagliaRow = strTagliaSelez Then
                    intIndex = intOrdin
                    Exit For
                End If
            Next
        End If
        RecuperaNUmeroColonna = intIndex

    End Function


    ''' <summary>
    ''' Left-pads with zeros up to LunghezzaBarcodeFIn characters: the loop runs while i is below
    ''' LunghezzaBarcodeFIn minus LunghezzaBarcodeIniz. For example, length 3 with a target of 8
    ''' adds five zeros, so 123 becomes 00000123. Equal or longer lengths come back unchanged.
    ''' LunghezzaBarcodeIniz must be the string's real length, since the length is not measured
    ''' here.
    ''' </summary>
    Public Function CompletaCampiBarcodeEAN13(ByVal LunghezzaBarcodeIniz As Integer, ByVal LunghezzaBarcodeFIn As Integer, ByVal CampoCompleto As String) As String
        Dim intMaxRecord As Integer
        intMaxRecord = LunghezzaBarcodeFIn - 1
        Dim i As Integer
        If LunghezzaBarcodeIniz <> LunghezzaBarcodeFIn Then
            i = 0
            While i - 1 < (intMaxRecord - LunghezzaBarcodeIniz)
                CampoCompleto = "0" & CampoCompleto
                i = i + 1
            End While
        End If
        Return CampoCompleto
    End Function
    ''**********************************************************************************************************
    '*****************************   INSERISCI IN TAB  BARCODE_VARIANTI   *************************************
    ''***********************************************************************************************************
    Public Sub Sql_InserisciInTabBARCODE_VARIANTI_StockArticoli(ByVal intIDArticolo As Integer, ByVal strBarcode As String, ByVal NPezzi As Single)
        ' Adds a row tagged StockArticoli with a piece count and no colour or size. NPezzi is a
        ' Single, so fractional quantities are passed through. Errors propagate to the caller.
        Dim strConsulta As String
        Dim strTipologia As String = "StockArticoli"
        strConsulta = "INSERT INTO BARCODE_VARIANTI ([IDArticolo], [Barcode],[NPezzi],[Tipologia])VALUES (@IDArticolo, @Barcode, @NPezzi, @Tipologia) "
        Using con As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strConsulta, con)
            cmd.Parameters.AddWithValue("@Tipologia", strTipologia)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmd.Parameters.AddWithValue("@Barcode", strBarcode)
            cmd.Parameters.AddWithValue("@NPezzi", NPezzi)
            con.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            con.Close()
        End Using
    End Sub
    Public Sub Sql_InserisciInTabBARCODE_VARIANTI_Articoli(ByVal intIDArticolo As Integer, ByVal strBarcode As String)
        ' Adds an article barcode row tagged Articolo; this insert leaves colour, size and NPezzi
        ' unset.
        Dim strConsulta As String
        Dim strTipologia As String = "Articolo"
        strConsulta = "INSERT INTO BARCODE_VARIANTI ([IDArticolo], [Barcode], [Tipologia])VALUES (@IDArticolo, @Barcode,  @Tipologia) "
        Using con As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strConsulta, con)
            cmd.Parameters.AddWithValue("@Tipologia", strTipologia)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmd.Parameters.AddWithValue("@Barcode", strBarcode)
            con.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            con.Close()
        End Using
    End Sub
    Public Function VerificaTaglieInseritePerTipologiaTaglie(ByVal intIDtaglia As Integer) As Boolean
        ' Returns True as soon as any column after the first two holds non-empty text, the same
        ' test InserisciVarianteColoreDopoCaricoMerce uses to choose sizes. If the size set has no
        ' row, the result is never assigned, so the function returns False.
        Dim ds As DataSet = MosSQL_tabelle.SQL_DSTabTaglie("WHERE IDTaglia ='" & intIDtaglia & "'", Nothing)
        If ds.Tables("TabTaglie").Rows.Count <> Nothing Then
            For Each col As DataColumn In ds.Tables("TabTaglie").Columns
                If col.Ordinal > 1 Then
                    If ds.Tables(0).Rows(0)(col.ColumnName).ToString IsNot DBNull.Value AndAlso Len2(ds.Tables(0).Rows(0)(col.ColumnName).ToString) <> Nothing Then
                        VerificaTaglieInseritePerTipologiaTaglie = True
                        Exit Function
                    End If
                End If
            Next
            VerificaTaglieInseritePerTipologiaTaglie = False
        End If
    End Function
End Module
