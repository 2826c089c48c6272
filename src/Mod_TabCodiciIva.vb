Imports System.Globalization

''' <summary>
''' Letture della tabella dei codici IVA (TabellaCodiciIva: IDCodiceIva, CodiceIva, AliquotaIva,
''' Descrizione, predefinita, CodIvaImport, Natura) attraverso cl.
''' </summary>
Module Mod_TabCodiciIva

    ''' <summary>
    ''' Codici IVA ordinati per descrizione; con strIDCodiceIva vuoto/Nothing tutti, altrimenti
    ''' solo quello con IDCodiceIva uguale. La tabella del DataSet si chiama TabellaCodiciIva.
    ''' </summary>
    Public Function SQL_DSTabellaCodiciIva(ByVal strIDCodiceIva As String) As DataSet
        Dim strWhere As String = ""
        If strIDCodiceIva <> Nothing Then
            Dim IDCodiceIva As Integer = Convert.ToInt32(strIDCodiceIva)
            strWhere = "WHERE IDCodiceIva = '" & IDCodiceIva & "' "
        End If

        Return cl._DataSet("SELECT * FROM TabellaCodiciIva " & strWhere & "ORDER BY Descrizione", "TabellaCodiciIva")
    End Function

    ''' <summary>
    ''' Aliquota in percentuale del codice IVA (22 per il 22%); 0 per un codice che non esiste.
    ''' </summary>
    Public Function SQL_RicavaAliqIva(ByVal intIDCodIva As Integer) As Decimal
        Return cl._sqlScalar_dec("SELECT AliquotaIva FROM TabellaCodiciIva WHERE IDCodiceIva = '" & intIDCodIva & "'")
    End Function

    ''' <summary>
    ''' Descrizione del codice IVA; stringa vuota per un codice che non esiste.
    ''' </summary>
    Public Function SQL_RicavaDescrIva(ByVal intIDCodIva As Integer) As String
        Dim strDescrizione As String = cl.sqlScalar_str("SELECT Descrizione FROM TabellaCodiciIva WHERE IDCodiceIva = '" & intIDCodIva & "'")
        If strDescrizione Is Nothing Then Return ""
        Return strDescrizione
    End Function

    ''' <summary>
    ''' La descrizione del codice IVA associato a un listino: la stessa di SQL_RicavaDescrIva.
    ''' </summary>
    Public Function DSDescrizioneIva(ByVal intICIVA As Integer) As String
        Return SQL_RicavaDescrIva(intICIVA)
    End Function

    ''' <summary>
    ''' Il codice breve (CodiceIva, es. "22" o "E74") del codice IVA; vuoto se non esiste.
    ''' </summary>
    Public Function SQL_RicavaCodiceIva(ByVal intIDCodIva As Integer) As String
        Dim strCodice As String = cl.sqlScalar_str("SELECT CodiceIva FROM TabellaCodiciIva WHERE IDCodiceIva = '" & intIDCodIva & "'")
        If strCodice Is Nothing Then Return ""
        Return Trim(strCodice)
    End Function

    ''' <summary>
    ''' IDCodiceIva del codice marcato predefinito in TabellaCodiciIva (il più basso se sono
    ''' più d'uno); 0 se nessuno è predefinito.
    ''' </summary>
    Public Function SQL_RicavaIDCodIvaPredef() As Integer
        Return cl._sqlScalar_int("SELECT TOP 1 IDCodiceIva FROM TabellaCodiciIva WHERE predefinita = 1 ORDER BY IDCodiceIva", Nothing)
    End Function

    ''' <summary>
    ''' IDCodiceIva di un codice con l'aliquota data, preferendo il predefinito e poi l'ID più
    ''' basso; 0 quando nessun codice ha quell'aliquota (l'importazione articoli usa lo 0 per
    ''' elencare le aliquote da registrare).
    ''' </summary>
    Public Function SQL_RicavaIDCodIvaDaAliqIva(ByVal valAliqIva As Decimal) As Integer
        Return cl._sqlScalar_int("SELECT TOP 1 IDCodiceIva FROM TabellaCodiciIva WHERE AliquotaIva = " &
                                 valAliqIva.ToString(CultureInfo.InvariantCulture) &
                                 " ORDER BY predefinita DESC, IDCodiceIva", Nothing)
    End Function

    ''' <summary>
    ''' Come SQL_RicavaIDCodIvaDaAliqIva, ma un'aliquota senza codice dà il codice IVA predefinito
    ''' dei parametri (SQL_RecuperaIDCodIvaIvaPredef), così l'articolo importato ha sempre un
    ''' codice IVA.
    ''' </summary>
    Public Function SQL_RicavaIDDaAliqIva_InImportArticoli(ByVal valAliqIva As Decimal) As Integer
        Dim IDCodIva As Integer = SQL_RicavaIDCodIvaDaAliqIva(valAliqIva)
        If IDCodIva = 0 Then IDCodIva = SQL_RecuperaIDCodIvaIvaPredef()
        Return IDCodIva
    End Function

End Module
