' Builds SELECT * statements for the program's lookup and settings tables and returns each result
' as a DataSet whose table carries the source table's name. Most functions take an optional ID as
' a string: when it is neither Nothing nor empty it is parsed with Convert.ToInt32 and appended as
' an equality filter, otherwise the whole table is selected. The filter is assembled in a
' StringBuilder, joined to a fixed FROM and ORDER BY, and handed with the table name to
' cl._DataSet. One function instead opens its own SqlConnection and fills the DataSet itself.
' Several functions take ready-made WHERE, AND or ORDER BY fragments from the caller and paste
' them in as given.
Imports System.Data.SqlClient
Imports System.Text
Module MosSQL_tabelle

#Region "DATASET"

    ''' <summary>
    ''' In VB a string compared with Nothing treats Nothing and "" alike, so either value skips the
    ''' filter and selects every TabElencoCasse row ordered by Postazione.
    ''' </summary>
    Public Function SQL_DSTabElencoCasse(ByVal strIntIDCassa As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDCassa <> Nothing Then
            ' Parsing to Integer first means only digits reach the SQL text: "12" becomes ID =
            ' '12'. Non-numeric text throws FormatException and an out-of-range value throws
            ' OverflowException, both before any query runs.
            Dim idCassa As Integer = Convert.ToInt32(strIntIDCassa)
            selectCommand.Append("WHERE ID = '" & idCassa & "'")
        End If

        ' Substring(0) yields the whole builder text, so an empty builder adds nothing and the
        ' statement stays an unfiltered select.
        strSQL = "SELECT * FROM TabElencoCasse " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Postazione"

        ' The second argument is the name given to the table inside the returned DataSet, kept
        ' equal to the table being read.
        Return cl._DataSet(strSQL, "TabElencoCasse")
    End Function

    ''' <summary>
    ''' Same optional-ID pattern, filtering TabCategoriaCliente on IDcategoriaCliente and sorting by
    ''' CategoriaCliente.
    ''' </summary>
    Public Function SQL_DSCategoriaCliente(ByVal strIDcategoriaCliente As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDcategoriaCliente <> Nothing Then
            Dim IDcategoriaCliente As Integer = Convert.ToInt32(strIDcategoriaCliente)
            selectCommand.Append("WHERE IDcategoriaCliente = '" & IDcategoriaCliente & "'")
        End If

        strSQL = "SELECT * FROM TabCategoriaCliente " &
                 selectCommand.ToString().Substring(0) & " ORDER BY CategoriaCliente"

        Return cl._DataSet(strSQL, "TabCategoriaCliente")
    End Function

    ''' <summary>
    ''' Same optional-ID pattern on TabeAmezzo, keyed by IDAMezzo and sorted by Descrizione.
    ''' </summary>
    Public Function SQL_DSTabAMezzo(ByVal strIntIDAMezzo As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDAMezzo <> Nothing Then
            Dim intIDAMezzo As Integer = Convert.ToInt32(strIntIDAMezzo)
            selectCommand.Append("WHERE IDAMezzo = '" & intIDAMezzo & "'")
        End If

        strSQL = "SELECT * FROM TabeAmezzo " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabeAmezzo")
    End Function
    ''' <summary>
    ''' Same optional-ID pattern on TAbePorto, keyed by IDPorto.
    ''' </summary>
    Public Function SQL_DSTAbePorto(ByVal strIntIDPorto As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDPorto <> Nothing Then
            Dim intIDPorto As Integer = Convert.ToInt32(strIntIDPorto)
            selectCommand.Append("WHERE IDPorto = '" & intIDPorto & "'")
        End If

        strSQL = "SELECT * FROM TAbePorto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TAbePorto")
    End Function

    ''' <summary>
    ''' Tipo is always filtered and the optional ID only narrows it further, which is why its
    ''' fragment opens with AND rather than WHERE. Example: tipo 2 with "7" gives Tipo = '2'
    ''' followed by AND id = '7'.
    ''' </summary>
    Public Function SQL_DSTabVociLibere(ByVal strIntID As String, ByVal tipo As Integer) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder
        If strIntID <> Nothing Then
            Dim intID As Integer = Convert.ToInt32(strIntID)
            selectCommand.Append("AND id = '" & intID & "'")
        End If

        strSQL = "SELECT * FROM TabVociLibere WHERE Tipo = '" & tipo & "'" &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabVociLibere")
    End Function

    ''' <summary>
    ''' Same optional-ID pattern on SpeseDocumento, keyed by IDSpesaDoc; DS_SpeseDoc reads the same
    ''' table with more options.
    ''' </summary>
    Public Function SQL_DSTabSpeseDocumento(ByVal strIntIDSpesa As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDSpesa <> Nothing Then
            Dim IDSpesaDoc As Integer = Convert.ToInt32(strIntIDSpesa)
            selectCommand.Append("WHERE IDSpesaDoc = '" & IDSpesaDoc & "'")
        End If

        strSQL = "SELECT * FROM SpeseDocumento " &
                 selectCommand.ToString().Substring(0) & "ORDER BY descrizione"

        Return cl._DataSet(strSQL, "SpeseDocumento")
    End Function
    ''' <summary>
    ''' No ORDER BY is added here, so TabDocumenti rows come back in whatever order the server
    ''' produces.
    ''' </summary>
    Public Function SQL_DSTabDocumenti(ByVal strIntIDDocumento As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDDocumento <> Nothing Then
            Dim Documento As Integer = Convert.ToInt32(strIntIDDocumento)
            selectCommand.Append("WHERE IDDocumento = '" & Documento & "'")
        End If

        strSQL = "SELECT * FROM TabDocumenti " &
                 selectCommand.ToString().Substring(0)

        Return cl._DataSet(strSQL, "TabDocumenti")
    End Function
    ''' <summary>
    ''' Same optional-ID pattern on Tab_TipoConto by IDTipoConto; DS_Tab_TipoConto adds filtering by
    ''' kind.
    ''' </summary>
    Public Function SQL_DSTab_TipoConto(ByVal strIntIDTipoConto As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDTipoConto <> Nothing Then
            Dim IDTipoConto As Integer = Convert.ToInt32(strIntIDTipoConto)
            selectCommand.Append("WHERE IDTipoConto = '" & IDTipoConto & "'")
        End If

        strSQL = "SELECT * FROM Tab_TipoConto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "Tab_TipoConto")
    End Function
    ''' <summary>
    ''' Same optional-ID pattern on TabNumerazioneSec, sorted by Descrizione.
    ''' </summary>
    Public Function SQL_DSTabNumerazSec(ByVal strIntIDNumSec As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDNumSec <> Nothing Then
            Dim intIDNumSec As Integer = Convert.ToInt32(strIntIDNumSec)
            selectCommand.Append("WHERE IDNumSec = '" & intIDNumSec & "'")
        End If

        strSQL = "SELECT * FROM TabNumerazioneSec " &
                selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabNumerazioneSec")
    End Function


    ''' <summary>
    ''' Both IDs are optional, but the price-list ID is applied only together with an article ID.
    ''' </summary>
    Public Function SQL_TabListiniPrezzi(ByVal strintIDart As String, ByVal strintIDListino As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strintIDart <> Nothing Then
            Dim intIDArticolo As Integer = Convert.ToInt32(strintIDart)
            selectCommand.Append("WHERE IDArticolo = '" & intIDArticolo & "'")
        End If
        ' Requiring the article ID as well prevents an AND with no preceding WHERE: a price-list
        ' ID passed alone is ignored and every price row comes back sorted by IDListino. VB's And
        ' evaluates both sides, which is harmless with two plain comparisons.
        If strintIDListino <> Nothing And strintIDart <> Nothing Then
            Dim intIDListino As Integer = Convert.ToInt32(strintIDListino)
            selectCommand.Append(" AND IDListino = '" & intIDListino & "'")
        End If

        strSQL = "SELECT * FROM TabListiniPrezzi " &
                 selectCommand.ToString().Substring(0) & "ORDER BY IDListino"

        Return cl._DataSet(strSQL, "TabListiniPrezzi")
    End Function
    'anagrafiche vettori
    Public Function SQL_DSAnagraficaVettore(ByVal strIntIDvettore As String, intIDTipoCOntatto As Integer) As DataSet
        ' TipoContatto is always filtered with intIDTipoCOntatto, and the optional ID narrows
        ' ANAGRAFICA to one record through an appended AND clause; rows sort by
        ' DescrizioneNominativo.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDvettore <> Nothing Then
            Dim IDAnagrafica As Integer = Convert.ToInt32(strIntIDvettore)
            selectCommand.Append("AND IDAnagrafica = '" & IDAnagrafica & "'")
        End If

        strSQL = "SELECT * FROM ANAGRAFICA WHERE TipoContatto = '" & intIDTipoCOntatto & "'" &
                 selectCommand.ToString().Substring(0) & "ORDER BY DescrizioneNominativo"

        Return cl._DataSet(strSQL, "ANAGRAFICA")
    End Function

#End Region

#Region "tabella sk trasporto"

    ''' <summary>
    ''' Sorting by the same IDDocumento column used for filtering keeps an unfiltered result in
    ''' document order.
    ''' </summary>
    Public Function SQL_DSTab_SkTrasporto(ByVal strIntIDDocumento As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDDocumento <> Nothing Then
            Dim intIDDocumento As Integer = Convert.ToInt32(strIntIDDocumento)
            selectCommand.Append("WHERE IDDocumento = '" & intIDDocumento & "'")
        End If

        strSQL = "SELECT * FROM Tab_SkTrasporto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY IDDocumento"

        Return cl._DataSet(strSQL, "Tab_SkTrasporto")
    End Function

    ''' <summary>
    ''' The fixed IDMagazzino &gt; '0' condition drops rows with an ID of zero or less even when no
    ''' ID is given, so the optional filter starts with AND.
    ''' </summary>
    Public Function SQL_DSTabMagazzini(ByVal strIDMagazzino As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDMagazzino <> Nothing Then
            Dim IDMagazzino As Integer = Convert.ToInt32(strIDMagazzino)
            selectCommand.Append(" AND IDMagazzino = '" & IDMagazzino & "'")
        End If

        ' Example: "3" yields WHERE IDMagazzino > '0'  AND IDMagazzino = '3' ORDER BY IDMagazzino.
        strSQL = "SELECT * FROM TabMagazzini " & _
                 " WHERE IDMagazzino > '0' " & _
                 selectCommand.ToString().Substring(0) & _
                 " ORDER BY  IDMagazzino "

        Return cl._DataSet(strSQL, "TabMagazzini")
    End Function

    ''' <summary>
    ''' ID and Tipologia are alternative filters: when both or neither are supplied no WHERE is
    ''' added and every SpeseDocumento row is returned.
    ''' </summary>
    Public Function DS_SpeseDoc(ByVal strID As String, ByVal strTipologia As String, ByVal strOrdinaPer As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing And strTipologia = Nothing Then
            Dim intID As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDSpesaDoc = '" & intID & "'")
        End If
        If strTipologia <> Nothing And strID = Nothing Then
            ' Single quotes in the tipologia are doubled so a value containing an apostrophe stays
            ' inside the SQL string literal.
            selectCommand.Append(" WHERE Tipologia = '" & strTipologia.Replace("'", "''") & "'")
        End If
        If strOrdinaPer <> Nothing Then
            ' strOrdinaPer is appended as raw column text after ORDER BY, so the caller supplies
            ' valid sort syntax; Nothing or "" leaves ordering to the server.
            selectCommand.Append(" ORDER BY " & strOrdinaPer)
        End If

        strSQL = "SELECT * FROM SpeseDocumento " & _
                 selectCommand.ToString().Substring(0)

        Return cl._DataSet(strSQL, "SpeseDocumento")
    End Function

    'tabella numerazioni su conto
    Public Function dsNumerazPerFattPA(ByVal strID As String) As DataSet
        ' Lists secondary numberings except the two defaults stored in TAB_PARAMETRI, optionally
        ' narrowed to one ID.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim intIDNumerazione As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" AND IDNumSec = '" & intIDNumerazione & "'")
        End If

        'escludo la fatture e le note di credito perchè per le PA è obbligatorio utilizzare la
        'numerazione specificata su Altro
        Dim IDNumPredefFV As Integer = cl._sqlScalar_int("select IDNumPredefFV FROM TAB_PARAMETRI", Nothing)
        ' Each default is read by its own scalar query before the statement is built. Example:
        ' with defaults 1 and 2, passing "1" returns an empty table, because the requested ID is
        ' one of the excluded ones.
        Dim IDNumPredefNC As Integer = cl._sqlScalar_int("select IDNumPredefNC FROM TAB_PARAMETRI", Nothing)

        ' The two exclusion conditions already open the WHERE, so the optional ID fragment begins
        ' with AND.
        strSQL = "SELECT * FROM TabNumerazioneSec WHERE (IDNumSec <> '" & IDNumPredefFV & "') AND (IDNumSec <> '" & IDNumPredefNC & "')" &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabNumerazioneSec")
    End Function
    ''' <summary>
    ''' Same selection as SQL_DSTabNumerazSec, with no exclusion of the default numberings.
    ''' </summary>
    Public Function DS_TabNum(ByVal strID As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim intIDNumerazione As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDNumSec = '" & intIDNumerazione & "'")
        End If

        strSQL = "SELECT * FROM TabNumerazioneSec " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabNumerazioneSec")
    End Function

    'tabella categorie
    Public Function SQL_DSTabCATEGORIE(ByVal strIDcategorie As String) As DataSet
        ' A fixed IDcategorie > '0' condition always applies, so the optional ID is joined with
        ' AND; rows sort by categoria.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDcategorie <> Nothing Then
            Dim intIDcategorie As Integer = Convert.ToInt32(strIDcategorie)
            selectCommand.Append(" AND IDcategorie = '" & intIDcategorie & "'")
        End If

        strSQL = "SELECT * FROM CATEGORIE " &
                 "WHERE IDcategorie > '0'" &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY categoria"

        Return cl._DataSet(strSQL, "CATEGORIE")
    End Function
    ''' <summary>
    ''' Optional-ID lookup on TabNotePieDiPagina, keyed and ordered by IDNotePieDiagina.
    ''' </summary>
    Public Function DS_TabNotePieDiPagina(ByVal strID As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim NotePieDiagina As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDNotePieDiagina = '" & NotePieDiagina & "'")
        End If

        strSQL = "SELECT * FROM TabNotePieDiPagina " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY IDNotePieDiagina"

        Return cl._DataSet(strSQL, "TabNotePieDiPagina")
    End Function
    ''' <summary>
    ''' Optional-ID lookup on TabNoteDocumento, keyed and ordered by IDNoteDoc.
    ''' </summary>
    Public Function DS_TabNoteDocumento(ByVal strID As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim NoteDoc As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDNoteDoc = '" & NoteDoc & "'")
        End If

        strSQL = "SELECT * FROM TabNoteDocumento " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY IDNoteDoc"

        Return cl._DataSet(strSQL, "TabNoteDocumento")
    End Function

    'tabella tipo conto (sottoconto univoco prima nota)
    Public Function DS_Tab_TipoConto(ByVal strIDTipologia As String, ByVal strTipoConto As String) As DataSet
        ' Filters Tab_TipoConto either by ID or by a kind, never both; the ID branch runs only
        ' when no kind is given.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDTipologia <> Nothing And strTipoConto = Nothing Then
            Dim intIDTipologia As Integer = Convert.ToInt32(strIDTipologia)
            selectCommand.Append(" WHERE IDTipoConto = '" & intIDTipologia & "'")
        End If
        If strTipoConto <> Nothing And strIDTipologia = Nothing Then
            ' 'Ricavo' also brings in 'Attività' rows and 'Costo' also 'Passività' rows; any other
            ' text, or both arguments set, adds no WHERE and returns every row sorted by
            ' Descrizione.
            If strTipoConto = "Ricavo" Then
                selectCommand.Append(" WHERE (Tipologia = 'Ricavo') OR (Tipologia = 'Attività') ")
            ElseIf strTipoConto = "Costo" Then
                selectCommand.Append(" WHERE (Tipologia = 'Costo') OR (Tipologia = 'Passività') ")
            End If
        End If

        strSQL = "SELECT * FROM Tab_TipoConto " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "Tab_TipoConto")
    End Function

    'tabella server smtp 
    Public Function DS_TabServerSMTP(ByVal strID As String) As DataSet
        ' Optional-ID lookup on TabServerSMTP by IDServer, sorted by Descrizione.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim intIDServer As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDServer = '" & intIDServer & "'")
        End If

        strSQL = "SELECT * FROM TabServerSMTP " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Return cl._DataSet(strSQL, "TabServerSMTP")
    End Function

    'tabella unità di misura
    Public Function SQL_DSTabellaUnitaMisura(ByVal strIDUnitaMisura As String) As DataSet
        ' Builds the same optional-ID query as its neighbours but runs it through a connection of
        ' its own.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDUnitaMisura <> Nothing Then
            Dim IDUnitaMisura As Integer = Convert.ToInt32(strIDUnitaMisura)
            selectCommand.Append("WHERE IDUnitaMisura = '" & IDUnitaMisura & "'")
        End If

        strSQL = "SELECT * FROM TabellaUnitaMisura " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY Descrizione"

        ' The adapter is given the statement and a new SqlConnection on _connectStringAMDatabase
        ' rather than going through cl._DataSet.
        Dim UnitaMisuraConnessione As SqlClient.SqlConnection = New SqlClient.SqlConnection(_connectStringAMDatabase)
        Dim ComandoSelectUnitaMisura As New SqlClient.SqlDataAdapter(strSQL, UnitaMisuraConnessione)
        Dim TabUnitaMisuraDataSet As New DataSet
        ' Opening before the Try means a failure in Open escapes without reaching Finally; once
        ' open, Finally closes the connection even if Fill throws.
        UnitaMisuraConnessione.Open()
        Try
            ' Fill adds a DataTable named TabellaUnitaMisura holding all returned rows.
            ComandoSelectUnitaMisura.Fill(TabUnitaMisuraDataSet, "TabellaUnitaMisura")
        Finally
            UnitaMisuraConnessione.Close()
        End Try

        Return TabUnitaMisuraDataSet
    End Function

    'tabella delle categorie price marketing
    Public Function SQL_DSTabellaMarketing(ByVal strIDMarketing As String) As DataSet
        ' Optional-ID lookup on TabMarketing, keyed and ordered by IDMarketing.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDMarketing <> Nothing Then
            Dim IDMarketing As Integer = Convert.ToInt32(strIDMarketing)
            selectCommand.Append("WHERE IDMarketing = '" & IDMarketing & "'")
        End If

        strSQL = "SELECT * FROM TabMarketing " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY IDMarketing"

        Return cl._DataSet(strSQL, "TabMarketing")
    End Function

    'Tabella Causali di trasporto
    Public Function SQL_DSTabCausaleTrasporto(ByVal strIDCausale As String) As DataSet
        ' Optional-ID lookup on TabCausaleTrasporto by IDCausale, sorted by CausaleTrasporto.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDCausale <> Nothing Then
            Dim IDCausale As Integer = Convert.ToInt32(strIDCausale)
            selectCommand.Append("WHERE IDCausale = '" & IDCausale & "'")
        End If

        strSQL = "SELECT * FROM TabCausaleTrasporto " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY CausaleTrasporto"

        Return cl._DataSet(strSQL, "TabCausaleTrasporto")
    End Function

    ''aspetto beni
    Public Function SQL_DSTabAspettoBeni(ByVal strIDAspettoBeni As String) As DataSet
        ' Optional-ID lookup on TabAspettoBeni by IDAspettoBeni, sorted by AspettoBeni.
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDAspettoBeni <> Nothing Then
            Dim IDAspettoBeni As Integer = Convert.ToInt32(strIDAspettoBeni)
            selectCommand.Append("WHERE IDAspettoBeni = '" & IDAspettoBeni & "'")
        End If

        strSQL = "SELECT * FROM TabAspettoBeni " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY AspettoBeni"

        Return cl._DataSet(strSQL, "TabAspettoBeni")
    End Function

    'tabella destinazione merce
    Public Function SQL_DSDestinazioneMerce(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        ' Both fragments are pasted in unchanged, so callers include the WHERE and ORDER BY
        ' keywords themselves; empty strings select the whole table in server order.
        Dim strSQL As String = "SELECT * FROM DestinazioneMerce " & strCondizWhere & " " & strOrdinaPer

        Return cl._DataSet(strSQL, "DestinazioneMerce")
    End Function

    'tipo destinazione merce
    Public Function SQL_DSDestinazioneTipo(ByVal strIDTipoDestinazione As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDTipoDestinazione <> Nothing Then
            Dim intIDTipoDestinazione As Integer = Convert.ToInt32(strIDTipoDestinazione)
            ' Same optional-ID pattern on DestinazioneTipo, sorted by TipoDestinazione.
            selectCommand.Append("WHERE IDTipoDestinazione = '" & intIDTipoDestinazione & "'")
        End If

        strSQL = "SELECT * FROM DestinazioneTipo " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY TipoDestinazione"

        Return cl._DataSet(strSQL, "DestinazioneTipo")
    End Function

    'tabella promemoria conti
    Public Function SQL_DSTabPromemoriaConti(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        ' The caller's condition goes in only when non-empty; it must carry its own WHERE keyword.
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        ' strOrdinaPer is always appended after a space; concatenating Nothing in VB adds no text,
        ' so omitting it leaves ordering to the server.
        Dim strSQL As String = "SELECT * FROM TabPromemoriaConti " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Return cl._DataSet(strSQL, "TabPromemoriaConti")
    End Function

    'tabella Banche
    Public Function SQL_DSTabBanche(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder

        ' Like DestinazioneMerce, the caller's WHERE and ORDER BY text is inserted verbatim into
        ' the TabBanche query.
        Dim strSQL As String = "SELECT * FROM TabBanche " & strCondizWhere & " " & strOrdinaPer

        Return cl._DataSet(strSQL, "TabBanche")
    End Function

#End Region

#Region "Tabella Memo"
    Public Function SQL_DSTabMemo(strCondizAND As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        ' Because WHERE IDMemo > '0' is already present, strCondizAND must be empty or begin with
        ' AND; results always sort by Data.
        strSQL = "SELECT * FROM TabMemo " & _
                 " WHERE IDMemo > '0' " & _
                 strCondizAND & _
                 " ORDER BY Data"

        Return cl._DataSet(strSQL, "TabMemo")
    End Function
#End Region

#Region "Tabella Moda"
    Public Function SQL_DSTabTaglie(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        ' Same caller-built WHERE and ORDER BY pattern as TabPromemoriaConti, applied to
        ' TabTaglie.
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        Dim strSQL As String = "SELECT * FROM TabTaglie " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Return cl._DataSet(strSQL, "TabTaglie")
    End Function

    Public Function SQL_DSTabColori(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        ' Same caller-built WHERE and ORDER BY pattern, applied to TabColori.
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        Dim strSQL As String = "SELECT * FROM TabColori " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Return cl._DataSet(strSQL, "TabColori")
    End Function

#End Region

End Module
