Imports System.Text

''' <summary>
''' Query degli elenchi di ricerca condivisi dalle finestre di scelta: nominativi (dlgAnagrafica,
''' Form_RicercaNominativi) e articoli (dlgArticoli, SelArticoliSmall).
''' </summary>
Module ModSQL_Ricerche

    ''' <summary>
    ''' Tipo di contatto da elencare: quello chiesto dal chiamante (1 clienti, 2 fornitori, 3
    ''' agenti) o, se 0, quello del tipo di documento: i documenti di acquisto (3, 4, 10, 11, 13,
    ''' 14) elencano i fornitori, quelli di vendita (1, 2, 5, 6, 7, 8, 9, 12, 16, 17) i clienti,
    ''' ogni altro tipo (0 compreso) clienti e fornitori insieme (risultato 0).
    ''' </summary>
    Public Function TipoContattoPerDocumento(ByVal intIDTipoDoc As Integer, ByVal intTipoContatto As Integer) As Integer
        ' Il reso da cliente (17) usa la finestra dei DDT fornitori, che chiede i fornitori: la sua
        ' controparte è un cliente.
        If intTipoContatto <> 0 AndAlso intIDTipoDoc <> 17 Then Return intTipoContatto
        Select Case intIDTipoDoc
            Case 3, 4, 10, 11, 13, 14
                Return 2
            Case 1, 2, 5, 6, 7, 8, 9, 12, 16, 17
                Return 1
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Nominativi attivi dell'azienda corrente del tipo indicato (vedi TipoContattoPerDocumento),
    ''' il cui nome contiene strTesto (o inizia per strTesto se bitIniziaPer), ordinati per nome.
    ''' Un cliente è anche chi ha bitCliente, un fornitore anche chi ha bitFornitore; il tipo 0
    ''' esclude gli agenti.
    ''' </summary>
    Public Function SQL_DSRicercaNominativi(ByVal intIDTipoDoc As Integer, ByVal intTipoContatto As Integer, ByVal strTesto As String, ByVal bitIniziaPer As Boolean) As DataSet
        Dim sb As New StringBuilder
        sb.Append("SELECT IDAnagrafica, Codice, DescrizioneNominativo, Indirizzo, Città, Provincia, Piva, CodiceFiscale, Telefono, TipoContatto FROM ANAGRAFICA")
        sb.Append(" WHERE IDAnagrafica > 0 AND ISNULL(bitDisabilita, 0) = 0")
        sb.Append(" AND IDAzienda = '" & intIDAziendaCorrente & "'")

        Select Case TipoContattoPerDocumento(intIDTipoDoc, intTipoContatto)
            Case 1
                sb.Append(" AND (TipoContatto = 1 OR ISNULL(bitCliente, 0) = 1)")
            Case 2
                sb.Append(" AND (TipoContatto = 2 OR ISNULL(bitFornitore, 0) = 1)")
            Case 3
                sb.Append(" AND TipoContatto = 3")
            Case Else
                sb.Append(" AND ISNULL(TipoContatto, 0) <> 3")
        End Select

        If Len2(strTesto) <> 0 Then
            Dim strCerca As String = Apici(Trim(strTesto))
            If bitIniziaPer Then
                sb.Append(" AND DescrizioneNominativo LIKE '" & strCerca & "%'")
            Else
                sb.Append(" AND (DescrizioneNominativo LIKE '%" & strCerca & "%' OR Codice LIKE '" & strCerca & "%' OR Piva LIKE '" & strCerca & "%')")
            End If
        End If
        sb.Append(" ORDER BY DescrizioneNominativo")

        Return cl._DataSet(sb.ToString, "ANAGRAFICA")
    End Function

    ''' <summary>
    ''' Articoli dell'elenco di ricerca (al più 300), ordinati per descrizione, con il prezzo del
    ''' listino intIDListino (0 se l'articolo non vi compare). Ogni testo non vuoto filtra il suo
    ''' campo (codice, descrizione, codice a barre): bitIniziaPer cerca l'inizio del campo,
    ''' altrimenti una parte qualsiasi. intIDCateg diverso da 0 limita alla categoria.
    ''' </summary>
    Public Function SQL_DSRicercaArticoli(ByVal strCodice As String, ByVal strDescrizione As String, ByVal strBarcode As String,
                                          ByVal bitIniziaPer As Boolean, ByVal intIDCateg As Integer, ByVal intIDListino As Integer) As DataSet
        Dim sb As New StringBuilder
        sb.Append("SELECT TOP 300 A.IDArticolo, A.CodiceArticolo, A.Descrizione, A.UM, A.Barcode, A.IDcategorie, ISNULL(L.Prezzo, 0) AS Prezzo, ISNULL(L.PrezzoIvato, 0) AS PrezzoIvato")
        sb.Append(" FROM ARTICOLI A LEFT JOIN TabListiniPrezzi L ON L.IDArticolo = A.IDArticolo AND L.IDListino = '" & intIDListino & "'")
        sb.Append(" WHERE A.IDArticolo > 0")
        sb.Append(CondizioneLike("A.CodiceArticolo", strCodice, bitIniziaPer))
        sb.Append(CondizioneLike("A.Descrizione", strDescrizione, bitIniziaPer))
        sb.Append(CondizioneLike("A.Barcode", strBarcode, bitIniziaPer))
        If intIDCateg <> 0 Then sb.Append(" AND A.IDcategorie = '" & intIDCateg & "'")
        sb.Append(" ORDER BY A.Descrizione")

        Return cl._DataSet(sb.ToString, "ARTICOLI")
    End Function

    ''' <summary>" AND campo LIKE 'testo%'" (o '%testo%'), oppure "" se il testo è vuoto.</summary>
    Private Function CondizioneLike(ByVal strCampo As String, ByVal strTesto As String, ByVal bitIniziaPer As Boolean) As String
        If Len2(strTesto) = 0 Then Return ""
        Dim strCerca As String = Apici(Trim(strTesto))
        If bitIniziaPer Then Return " AND " & strCampo & " LIKE '" & strCerca & "%'"
        Return " AND " & strCampo & " LIKE '%" & strCerca & "%'"
    End Function

End Module
