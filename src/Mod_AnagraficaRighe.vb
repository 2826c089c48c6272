''' <summary>
''' Scrittura di un nominativo a partire da una riga con le colonne di ANAGRAFICA, per le finestre
''' che compilano solo una parte dei campi (anagrafica agenti, importazione da Excel): i campi non
''' toccati mantengono il valore della riga, e la scrittura passa da SQL_RegistraNominativo o
''' SQL_ModificaNominativo come nella scheda clienti e fornitori.
''' </summary>
Module Mod_AnagraficaRighe

    ''' <summary>Riga vuota con le colonne di ANAGRAFICA (IDAnagrafica 0 = nuovo nominativo).</summary>
    Public Function NuovaRigaAnagrafica(ByVal intTipoContatto As Integer) As DataRow
        Dim dt As DataTable = SQL_DSAnagrafica(" AND 1 = 0").Tables(0)
        Dim r As DataRow = dt.NewRow()
        r("IDAnagrafica") = 0
        r("TipoContatto") = intTipoContatto
        r("bitCliente") = (intTipoContatto = 1)
        r("bitFornitore") = (intTipoContatto = 2)
        dt.Rows.Add(r)
        Return r
    End Function

    ''' <summary>Riga di ANAGRAFICA del nominativo, o Nothing se non esiste.</summary>
    Public Function RigaAnagrafica(ByVal intIDAnagrafica As Integer) As DataRow
        Dim ds As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intIDAnagrafica & "'")
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds.Tables(0).Rows(0)
    End Function

    ''' <summary>Ragione sociale, oppure cognome e nome per le persone fisiche.</summary>
    Public Function DescrizioneDaCampi(ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String) As String
        If Len2(strRagSociale) <> 0 Then Return Trim(strRagSociale)
        Return Trim(Trim(SafeText(strCognome)) & " " & Trim(SafeText(strNome)))
    End Function

    ''' <summary>
    ''' Registra (IDAnagrafica 0) o modifica il nominativo con i valori della riga; restituisce il
    ''' suo IDAnagrafica.
    ''' </summary>
    Public Function ScriviRigaAnagrafica(ByVal r As DataRow) As Integer
        Dim intID As Integer = DbInteger(r("IDAnagrafica"))
        Dim intTipo As Integer = DbInteger(r("TipoContatto"))
        Dim T = Function(col As String) Trim(SafeText(r(col)))
        Dim I = Function(col As String) DbInteger(r(col))
        Dim S = Function(col As String) CSng(DbDecimal(r(col)))
        Dim D = Function(col As String) DbDecimal(r(col))
        Dim B = Function(col As String) DbBoolean(r(col))

        If intID = 0 Then
            SQL_RegistraNominativo(T("Codice"), intTipo, I("IDTipologia"), I("IDNaturaGiuridica"), T("DescrizioneNominativo"), T("RiferimentoPersona"),
                T("RagSociale"), T("Cognome"), T("Nome"), T("DataDiNascita"), T("ComuneNascita"), T("IDStatoCivile"), T("Piva"), T("CodiceFiscale"),
                T("Indirizzo"), T("Cap"), T("Città"), T("Provincia"), T("Telefono"), T("Telefono2"), T("Cellulare"), T("Fax"), T("Email"), T("SitoWeb"),
                I("Listino"), I("IDCodiceIVA"), B("SelezionataIVA"), T("DescrizioneIVA"), I("IDBanca"), T("Banca"), T("ABI"), T("CAB"), T("CCNum"), T("CIN"), T("IBAN"),
                I("IDModPagamento"), T("Note"), I("IDAgenteAssociato"), S("Provvigione"), T("Affidabilita"), D("CreditoIniziale"), T("Nazione"),
                S("Sconto"), T("PasswordWeb"), S("Sconto1"), S("Sconto2"), S("Sconto3"), I("IDDestinazionePred"), I("IDSpedizionaAMezzo"), I("IDPorto"), I("IDVettore"),
                B("bitCliente"), B("bitFornitore"), D("Fido"), I("ModDataProdLotto"), I("IDcategoriaCliente"), B("IvaSospesa"), B("bitDisabilita"),
                T("CodUfficioPA"), T("CodCentroDiCosto"), T("PEC"), B("bitClientePA"), T("TipoDocIdentità"), T("NumDocIdentità"), B("bitAttivaFido"))
            Return SQL_UltimoIDAnagrafica(intTipo)
        End If

        SQL_ModificaNominativo(intID, T("Codice"), intTipo, I("IDTipologia"), I("IDNaturaGiuridica"), T("DescrizioneNominativo"), T("RiferimentoPersona"),
            T("RagSociale"), T("Cognome"), T("Nome"), T("DataDiNascita"), T("ComuneNascita"), T("IDStatoCivile"), T("Piva"), T("CodiceFiscale"),
            T("Indirizzo"), T("Cap"), T("Città"), T("Provincia"), T("Telefono"), T("Telefono2"), T("Cellulare"), T("Fax"), T("Email"), T("SitoWeb"),
            I("Listino"), I("IDCodiceIVA"), B("SelezionataIVA"), T("DescrizioneIVA"), I("IDBanca"), T("Banca"), T("ABI"), T("CAB"), T("CCNum"), T("CIN"), T("IBAN"),
            I("IDModPagamento"), T("Note"), I("IDAgenteAssociato"), S("Provvigione"), T("Affidabilita"), D("CreditoIniziale"), T("Nazione"),
            S("Sconto"), T("PasswordWeb"), S("Sconto1"), S("Sconto2"), S("Sconto3"), I("IDDestinazionePred"), I("IDSpedizionaAMezzo"), I("IDPorto"), I("IDVettore"),
            B("bitCliente"), B("bitFornitore"), D("Fido"), I("ModDataProdLotto"), I("IDcategoriaCliente"), B("IvaSospesa"), B("bitDisabilita"),
            T("CodUfficioPA"), T("CodCentroDiCosto"), T("PEC"), B("bitClientePA"), T("TipoDocIdentità"), T("NumDocIdentità"), B("bitAttivaFido"))
        Return intID
    End Function

End Module
