Imports System.Data.SqlClient
Imports System.Text
Module MosSQL_tabelle

#Region "DATASET"

    Public Function SQL_DSTabElencoCasse(ByVal strIntIDCassa As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDCassa <> Nothing Then
            Dim idCassa As Integer = Convert.ToInt32(strIntIDCassa)
            selectCommand.Append("WHERE ID = '" & idCassa & "'")
        End If

        strSQL = "SELECT * FROM TabElencoCasse " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Postazione"

        Dim TabElencoCasseDataSet As New DataSet
        TabElencoCasseDataSet = cl._DataSet(strSQL, "TabElencoCasse")

        Return TabElencoCasseDataSet
    End Function

    Public Function SQL_DSCategoriaCliente(ByVal strIDcategoriaCliente As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDcategoriaCliente <> Nothing Then
            Dim IDcategoriaCliente As Integer = Convert.ToInt32(strIDcategoriaCliente)
            selectCommand.Append("WHERE IDcategoriaCliente = '" & IDcategoriaCliente & "'")
        End If

        strSQL = "SELECT * FROM TabCategoriaCliente " &
                 selectCommand.ToString().Substring(0) & " ORDER BY CategoriaCliente"

        Dim TabCategoriaClienteDataSet As New DataSet
        TabCategoriaClienteDataSet = cl._DataSet(strSQL, "TabCategoriaCliente")

        Return TabCategoriaClienteDataSet
    End Function

    Public Function SQL_DSTabAMezzo(ByVal strIntIDAMezzo As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDAMezzo <> Nothing Then
            Dim intIDAMezzo As Integer = Convert.ToInt32(strIntIDAMezzo)
            selectCommand.Append("WHERE IDAMezzo = '" & intIDAMezzo & "'")
        End If

        strSQL = "SELECT * FROM TabeAmezzo " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Dim TabeAMezzoDataSet As New DataSet
        TabeAMezzoDataSet = cl._DataSet(strSQL, "TabeAmezzo")

        Return TabeAMezzoDataSet
    End Function
    Public Function SQL_DSTAbePorto(ByVal strIntIDPorto As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDPorto <> Nothing Then
            Dim intIDPorto As Integer = Convert.ToInt32(strIntIDPorto)
            selectCommand.Append("WHERE IDPorto = '" & intIDPorto & "'")
        End If

        strSQL = "SELECT * FROM TAbePorto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Dim TAbePortoDataSet As New DataSet
        TAbePortoDataSet = cl._DataSet(strSQL, "TAbePorto")

        Return TAbePortoDataSet
    End Function

    Public Function SQL_DSTabVociLibere(ByVal strIntID As String, ByVal tipo As Integer) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder
        If strIntID <> Nothing Then
            Dim intID As Integer = Convert.ToInt32(strIntID)
            selectCommand.Append("AND id = '" & intID & "'")
        End If

        strSQL = "SELECT * FROM TabVociLibere WHERE Tipo = '" & tipo & "'" &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Dim TabVociLibereDataSet As New DataSet
        TabVociLibereDataSet = cl._DataSet(strSQL, "TabVociLibere")

        Return TabVociLibereDataSet
    End Function

    Public Function SQL_DSTabSpeseDocumento(ByVal strIntIDSpesa As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDSpesa <> Nothing Then
            Dim IDSpesaDoc As Integer = Convert.ToInt32(strIntIDSpesa)
            selectCommand.Append("WHERE IDSpesaDoc = '" & IDSpesaDoc & "'")
        End If

        strSQL = "SELECT * FROM SpeseDocumento " &
                 selectCommand.ToString().Substring(0) & "ORDER BY descrizione"

        Dim TabSpeseDoc As New DataSet
        TabSpeseDoc = cl._DataSet(strSQL, "SpeseDocumento")

        Return TabSpeseDoc
    End Function
    Public Function SQL_DSTabDocumenti(ByVal strIntIDDocumento As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDDocumento <> Nothing Then
            Dim Documento As Integer = Convert.ToInt32(strIntIDDocumento)
            selectCommand.Append("WHERE IDDocumento = '" & Documento & "'")
        End If

        strSQL = "SELECT * FROM TabDocumenti " &
                 selectCommand.ToString().Substring(0)

        Dim TabDocumentiDataSet As New DataSet
        TabDocumentiDataSet = cl._DataSet(strSQL, "TabDocumenti")

        Return TabDocumentiDataSet
    End Function
    Public Function SQL_DSTab_TipoConto(ByVal strIntIDTipoConto As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDTipoConto <> Nothing Then
            Dim IDTipoConto As Integer = Convert.ToInt32(strIntIDTipoConto)
            selectCommand.Append("WHERE IDTipoConto = '" & IDTipoConto & "'")
        End If

        strSQL = "SELECT * FROM Tab_TipoConto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Dim Tab_TipoContoDataSet As New DataSet
        Tab_TipoContoDataSet = cl._DataSet(strSQL, "Tab_TipoConto")

        Return Tab_TipoContoDataSet
    End Function
    Public Function SQL_DSTabNumerazSec(ByVal strIntIDNumSec As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDNumSec <> Nothing Then
            Dim intIDNumSec As Integer = Convert.ToInt32(strIntIDNumSec)
            selectCommand.Append("WHERE IDNumSec = '" & intIDNumSec & "'")
        End If

        strSQL = "SELECT * FROM TabNumerazioneSec " &
                selectCommand.ToString().Substring(0) & "ORDER BY Descrizione"

        Dim TabNumerazSecDataSet As New DataSet
        TabNumerazSecDataSet = cl._DataSet(strSQL, "TabNumerazioneSec")

        Return TabNumerazSecDataSet
    End Function


    Public Function SQL_TabListiniPrezzi(ByVal strintIDart As String, ByVal strintIDListino As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strintIDart <> Nothing Then
            Dim intIDArticolo As Integer = Convert.ToInt32(strintIDart)
            selectCommand.Append("WHERE IDArticolo = '" & intIDArticolo & "'")
        End If
        If strintIDListino <> Nothing And strintIDart <> Nothing Then
            Dim intIDListino As Integer = Convert.ToInt32(strintIDListino)
            selectCommand.Append(" AND IDListino = '" & intIDListino & "'")
        End If

        strSQL = "SELECT * FROM TabListiniPrezzi " &
                 selectCommand.ToString().Substring(0) & "ORDER BY IDListino"

        Dim TabListiniPrezziDataSet As New DataSet
        TabListiniPrezziDataSet = cl._DataSet(strSQL, "TabListiniPrezzi")

        Return TabListiniPrezziDataSet
    End Function
    'anagrafiche vettori
    Public Function SQL_DSAnagraficaVettore(ByVal strIntIDvettore As String, intIDTipoCOntatto As Integer) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder
        Dim TabelVettoriDataSet As New DataSet

        If strIntIDvettore <> Nothing Then
            Dim IDAnagrafica As Integer = Convert.ToInt32(strIntIDvettore)
            selectCommand.Append("AND IDAnagrafica = '" & IDAnagrafica & "'")
        End If

        strSQL = "SELECT * FROM ANAGRAFICA WHERE TipoContatto = '" & intIDTipoCOntatto & "'" &
                 selectCommand.ToString().Substring(0) & "ORDER BY DescrizioneNominativo"

        TabelVettoriDataSet = cl._DataSet(strSQL, "ANAGRAFICA")

        Return TabelVettoriDataSet
    End Function

#End Region

#Region "tabella sk trasporto"

    Public Function SQL_DSTab_SkTrasporto(ByVal strIntIDDocumento As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIntIDDocumento <> Nothing Then
            Dim intIDDocumento As Integer = Convert.ToInt32(strIntIDDocumento)
            selectCommand.Append("WHERE IDDocumento = '" & intIDDocumento & "'")
        End If

        strSQL = "SELECT * FROM Tab_SkTrasporto " &
                 selectCommand.ToString().Substring(0) & "ORDER BY IDDocumento"

        Dim Tab_SkTrasportoDataSet As New DataSet
        Tab_SkTrasportoDataSet = cl._DataSet(strSQL, "Tab_SkTrasporto")

        Return Tab_SkTrasportoDataSet
    End Function

    Public Function SQL_DSTabMagazzini(ByVal strIDMagazzino As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDMagazzino <> Nothing Then
            Dim IDMagazzino As Integer = Convert.ToInt32(strIDMagazzino)
            selectCommand.Append(" AND IDMagazzino = '" & IDMagazzino & "'")
        End If

        strSQL = "SELECT * FROM TabMagazzini " & _
                 " WHERE IDMagazzino > '0' " & _
                 selectCommand.ToString().Substring(0) & _
                 " ORDER BY  IDMagazzino "

        Dim TabMagazziniDataSet As New DataSet
        TabMagazziniDataSet = cl._DataSet(strSQL, "TabMagazzini")

        Return TabMagazziniDataSet
    End Function

    Public Function DS_SpeseDoc(ByVal strID As String, ByVal strTipologia As String, ByVal strOrdinaPer As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing And strTipologia = Nothing Then
            Dim intID As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDSpesaDoc = '" & intID & "'")
        End If
        If strTipologia <> Nothing And strID = Nothing Then
            selectCommand.Append(" WHERE Tipologia = '" & strTipologia.Replace("'", "''") & "'")
        End If
        If strOrdinaPer <> Nothing Then
            selectCommand.Append(" ORDER BY " & strOrdinaPer)
        End If

        strSQL = "SELECT * FROM SpeseDocumento " & _
                 selectCommand.ToString().Substring(0)

        Dim TabSpeseDocDataSet As New DataSet
        TabSpeseDocDataSet = cl._DataSet(strSQL, "SpeseDocumento")

        Return TabSpeseDocDataSet
    End Function

    'tabella numerazioni su conto
    Public Function dsNumerazPerFattPA(ByVal strID As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim intIDNumerazione As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" AND IDNumSec = '" & intIDNumerazione & "'")
        End If

        'escludo la fatture e le note di credito perchè per le PA è obbligatorio utilizzare la
        'numerazione specificata su Altro
        Dim IDNumPredefFV As Integer = cl._sqlScalar_int("select IDNumPredefFV FROM TAB_PARAMETRI", Nothing)
        Dim IDNumPredefNC As Integer = cl._sqlScalar_int("select IDNumPredefNC FROM TAB_PARAMETRI", Nothing)

        strSQL = "SELECT * FROM TabNumerazioneSec WHERE (IDNumSec <> '" & IDNumPredefFV & "') AND (IDNumSec <> '" & IDNumPredefNC & "')" &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Dim TabNumerazioneDataSet As New DataSet
        TabNumerazioneDataSet = cl._DataSet(strSQL, "TabNumerazioneSec")

        Return TabNumerazioneDataSet
    End Function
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

        Dim TabNumerazioneDataSet As New DataSet
        TabNumerazioneDataSet = cl._DataSet(strSQL, "TabNumerazioneSec")

        Return TabNumerazioneDataSet
    End Function

    'tabella categorie
    Public Function SQL_DSTabCATEGORIE(ByVal strIDcategorie As String) As DataSet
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

        Dim TabcategorieDataSet As New DataSet
        TabcategorieDataSet = cl._DataSet(strSQL, "CATEGORIE")

        Return TabcategorieDataSet
    End Function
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

        Dim TabNotePieDiPaginaDataSet As New DataSet
        TabNotePieDiPaginaDataSet = cl._DataSet(strSQL, "TabNotePieDiPagina")

        Return TabNotePieDiPaginaDataSet
    End Function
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

        Dim TabNoteDocumentoDataSet As New DataSet
        TabNoteDocumentoDataSet = cl._DataSet(strSQL, "TabNoteDocumento")

        Return TabNoteDocumentoDataSet
    End Function

    'tabella tipo conto (sottoconto univoco prima nota)
    Public Function DS_Tab_TipoConto(ByVal strIDTipologia As String, ByVal strTipoConto As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDTipologia <> Nothing And strTipoConto = Nothing Then
            Dim intIDTipologia As Integer = Convert.ToInt32(strIDTipologia)
            selectCommand.Append(" WHERE IDTipoConto = '" & intIDTipologia & "'")
        End If
        If strTipoConto <> Nothing And strIDTipologia = Nothing Then
            If strTipoConto = "Ricavo" Then
                selectCommand.Append(" WHERE (Tipologia = 'Ricavo') OR (Tipologia = 'Attività') ")
            ElseIf strTipoConto = "Costo" Then
                selectCommand.Append(" WHERE (Tipologia = 'Costo') OR (Tipologia = 'Passività') ")
            End If
        End If

        strSQL = "SELECT * FROM Tab_TipoConto " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Dim DSTab_TipoConto As New DataSet
        DSTab_TipoConto = cl._DataSet(strSQL, "Tab_TipoConto")

        Return DSTab_TipoConto
    End Function

    'tabella server smtp 
    Public Function DS_TabServerSMTP(ByVal strID As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strID <> Nothing Then
            Dim intIDServer As Integer = Convert.ToInt32(strID)
            selectCommand.Append(" WHERE IDServer = '" & intIDServer & "'")
        End If

        strSQL = "SELECT * FROM TabServerSMTP " &
                 selectCommand.ToString().Substring(0) &
                 " ORDER BY Descrizione"

        Dim TabServerSMTPDataSet As New DataSet
        TabServerSMTPDataSet = cl._DataSet(strSQL, "TabServerSMTP")

        Return TabServerSMTPDataSet
    End Function

    'tabella unità di misura
    Public Function SQL_DSTabellaUnitaMisura(ByVal strIDUnitaMisura As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDUnitaMisura <> Nothing Then
            Dim IDUnitaMisura As Integer = Convert.ToInt32(strIDUnitaMisura)
            selectCommand.Append("WHERE IDUnitaMisura = '" & IDUnitaMisura & "'")
        End If

        strSQL = "SELECT * FROM TabellaUnitaMisura " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY Descrizione"

        Dim UnitaMisuraConnessione As SqlClient.SqlConnection = New SqlClient.SqlConnection(_connectStringAMDatabase)
        Dim ComandoSelectUnitaMisura As New SqlClient.SqlDataAdapter(strSQL, UnitaMisuraConnessione)
        Dim TabUnitaMisuraDataSet As New DataSet
        UnitaMisuraConnessione.Open()
        Try
            ComandoSelectUnitaMisura.Fill(TabUnitaMisuraDataSet, "TabellaUnitaMisura")
        Finally
            UnitaMisuraConnessione.Close()
        End Try

        Return TabUnitaMisuraDataSet
    End Function

    'tabella delle categorie price marketing
    Public Function SQL_DSTabellaMarketing(ByVal strIDMarketing As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDMarketing <> Nothing Then
            Dim IDMarketing As Integer = Convert.ToInt32(strIDMarketing)
            selectCommand.Append("WHERE IDMarketing = '" & IDMarketing & "'")
        End If

        strSQL = "SELECT * FROM TabMarketing " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY IDMarketing"

        Dim TabMarketingDataSet As New DataSet
        TabMarketingDataSet = cl._DataSet(strSQL, "TabMarketing")

        Return TabMarketingDataSet
    End Function

    'Tabella Causali di trasporto
    Public Function SQL_DSTabCausaleTrasporto(ByVal strIDCausale As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDCausale <> Nothing Then
            Dim IDCausale As Integer = Convert.ToInt32(strIDCausale)
            selectCommand.Append("WHERE IDCausale = '" & IDCausale & "'")
        End If

        strSQL = "SELECT * FROM TabCausaleTrasporto " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY CausaleTrasporto"

        Dim TabCausaleTrasportoDataSet As New DataSet
        TabCausaleTrasportoDataSet = cl._DataSet(strSQL, "TabCausaleTrasporto")

        Return TabCausaleTrasportoDataSet
    End Function

    ''aspetto beni
    Public Function SQL_DSTabAspettoBeni(ByVal strIDAspettoBeni As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDAspettoBeni <> Nothing Then
            Dim IDAspettoBeni As Integer = Convert.ToInt32(strIDAspettoBeni)
            selectCommand.Append("WHERE IDAspettoBeni = '" & IDAspettoBeni & "'")
        End If

        strSQL = "SELECT * FROM TabAspettoBeni " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY AspettoBeni"

        Dim TabAspettoBeniDataSet As New DataSet
        TabAspettoBeniDataSet = cl._DataSet(strSQL, "TabAspettoBeni")

        Return TabAspettoBeniDataSet
    End Function

    'tabella destinazione merce
    Public Function SQL_DSDestinazioneMerce(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        Dim strSQL As String = "SELECT * FROM DestinazioneMerce " & strCondizWhere & " " & strOrdinaPer

        Dim DestinazioneMerceDataSet As New DataSet
        DestinazioneMerceDataSet = cl._DataSet(strSQL, "DestinazioneMerce")

        Return DestinazioneMerceDataSet
    End Function

    'tipo destinazione merce
    Public Function SQL_DSDestinazioneTipo(ByVal strIDTipoDestinazione As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        If strIDTipoDestinazione <> Nothing Then
            Dim intIDTipoDestinazione As Integer = Convert.ToInt32(strIDTipoDestinazione)
            selectCommand.Append("WHERE IDTipoDestinazione = '" & intIDTipoDestinazione & "'")
        End If

        strSQL = "SELECT * FROM DestinazioneTipo " &
                 selectCommand.ToString().Substring(0) &
                 "ORDER BY TipoDestinazione"

        Dim DestinazioneTipoDataSet As New DataSet
        DestinazioneTipoDataSet = cl._DataSet(strSQL, "DestinazioneTipo")

        Return DestinazioneTipoDataSet
    End Function

    'tabella promemoria conti
    Public Function SQL_DSTabPromemoriaConti(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        Dim strSQL As String = "SELECT * FROM TabPromemoriaConti " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Dim TabPromemoriaContiDataSet As New DataSet
        TabPromemoriaContiDataSet = cl._DataSet(strSQL, "TabPromemoriaConti")

        Return TabPromemoriaContiDataSet
    End Function

    'tabella Banche
    Public Function SQL_DSTabBanche(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder

        Dim strSQL As String = "SELECT * FROM TabBanche " & strCondizWhere & " " & strOrdinaPer

        Dim TabBancheDataSet As New DataSet
        TabBancheDataSet = cl._DataSet(strSQL, "TabBanche")

        Return TabBancheDataSet
    End Function

#End Region

#Region "Tabella Memo"
    Public Function SQL_DSTabMemo(strCondizAND As String) As DataSet
        Dim strSQL As String
        Dim selectCommand As New System.Text.StringBuilder

        strSQL = "SELECT * FROM TabMemo " & _
                 " WHERE IDMemo > '0' " & _
                 strCondizAND & _
                 " ORDER BY Data"

        Dim TabMemoDataSet As New DataSet
        TabMemoDataSet = cl._DataSet(strSQL, "TabMemo")

        Return TabMemoDataSet
    End Function
#End Region

#Region "Tabella Moda"
    Public Function SQL_DSTabTaglie(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        Dim strSQL As String = "SELECT * FROM TabTaglie " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Dim TabTaglieDataSet As New DataSet
        TabTaglieDataSet = cl._DataSet(strSQL, "TabTaglie")

        Return TabTaglieDataSet
    End Function

    Public Function SQL_DSTabColori(strCondizWhere As String, strOrdinaPer As String) As DataSet
        Dim selectCommand As New System.Text.StringBuilder
        If strCondizWhere <> Nothing Then selectCommand.Append(strCondizWhere)
        Dim strSQL As String = "SELECT * FROM TabColori " & selectCommand.ToString().Substring(0) & " " & strOrdinaPer

        Dim TabColori As New DataSet
        TabColori = cl._DataSet(strSQL, "TabColori")

        Return TabColori
    End Function

#End Region

End Module
