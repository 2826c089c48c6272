''' <summary>
''' Dati della fattura elettronica (FatturaPA) legati ai documenti: la riga di TabElencoFatturePA
''' del documento, i documenti di riferimento di TabDocInclusiFatturePA e le codifiche di
''' TabCodificaFattPA. Form_Documenti salva qui i dati della scheda Fattura Elettronica
''' (RegistraInTabElencoFatturePA) e le finestre dei pagamenti ne leggono le modalità (MP).
''' </summary>
Public Module NM_FattPA

    ''' <summary>
    ''' Groups the writes of the e-invoice header (TabElencoFatturePA) and of its referenced
    ''' documents (TabDocInclusiFatturePA). Insert and update build their parameters through shared
    ''' builders, so the header columns are set by the dictionary keys rather than written out
    ''' twice.
    ''' </summary>
    Public Class ClDatiDocumento

        ''' <summary>Codifiche lette dall'ultima chiamata a DSTabCodificaFattPA (tabella "TabCodificaFattPA").</summary>
        Public DS_TabCodificaFattPA As New DataSet

        ''' <summary>
        ''' Carica in DS_TabCodificaFattPA le codifiche che soddisfano la condizione, ad esempio
        ''' "WHERE TipoCodifica = 'MP'", ordinate per codice.
        ''' </summary>
        Public Sub DSTabCodificaFattPA(ByVal strCondizWhere As String)
            ' The condition text is placed between the table name and ORDER BY exactly as given,
            ' so it must be a complete clause that starts with WHERE. The field is reassigned on
            ' each call, so callers must read it after calling this method.
            DS_TabCodificaFattPA = cl._DataSet("SELECT * FROM TabCodificaFattPA " & strCondizWhere & " ORDER BY Codifica", "TabCodificaFattPA")
        End Sub

        ''' <summary>Denominazione dell'azienda corrente (il cedente/prestatore delle fatture).</summary>
        Public ReadOnly Property strDenominazione As String
            Get
                ' Runs a query on every read and caches nothing. The company ID is embedded as a
                ' quoted literal rather than passed as a parameter.
                Return cl.sqlScalar_str("SELECT Denominazione FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'")
            End Get
        End Property

        ''' <summary>
        ''' Inserisce la riga della fattura elettronica del documento e ne restituisce l'ID.
        ''' Le causali 2 e 3 si accodano alla causale; i riferimenti SCTE, ordine, contratto e lo
        ''' split payment non hanno colonna e non sono salvati.
        ''' </summary>
        Public Function RegistrafatturaPA(ByVal intIDDoc As Integer, ByVal strDescrizioneDoc As String, ByVal dataDoc As Date, ByVal strNumDoc As String,
                                          ByVal bitXMLGenerato As Boolean, ByVal bitXMLInviato As Boolean, ByVal dataCreazioneXML As Date, ByVal dataInvioXML As Date,
                                          ByVal intNumProgressivo As Integer, ByVal strDocDiRiferimento As String, ByVal strCausale As String, ByVal strCausale2 As String,
                                          ByVal strCausale3 As String, ByVal strCondizioniPagamento As String, ByVal strRiferimentoSCTE As String, ByVal strEsigibilitaIVA As String,
                                          ByVal strSplitPayment As String, ByVal strCausalePagamRitenuta As String, ByVal strTipoRitenuta As String, ByVal strRifOrdAcquisto As String,
                                          ByVal strRifContratto As String, ByVal strFormatoTrasmissione As String, ByVal strCodiceValuta As String, ByVal strBolloVirtuale As String,
                                          ByVal valImportoBollo As Decimal, ByVal strTipoCassa As String, ByVal valAliquotaIVACassa As Decimal, ByVal valImportoContributoCassa As Decimal,
                                          ByVal valImponibileCassa As Decimal, ByVal valAlCassa As Decimal, ByVal strRitenutaCassa As String, ByVal strNaturaCassa As String,
                                          ByVal strRifAmministrazioneCassa As String, ByVal strCodRifAmministrativoCedente As String, ByVal strCodTipoDocumento As String) As Integer

            ' Only the insert adds the XML status fields below. ModificafatturaPA reuses the same
            ' builder without them, which is why an update leaves the stored generated, sent and
            ' delivered flags, the XML dates and the progressive number untouched.
            Dim par As Dictionary(Of String, Object) = ParametriTestata(intIDDoc, strDescrizioneDoc, dataDoc, strNumDoc, strDocDiRiferimento, strCausale, strCausale2, strCausale3,
                                                                       strCondizioniPagamento, strEsigibilitaIVA, strCausalePagamRitenuta, strTipoRitenuta, strFormatoTrasmissione,
                                                                       strCodiceValuta, strBolloVirtuale, valImportoBollo, strTipoCassa, valAliquotaIVACassa, valImportoContributoCassa,
                                                                       valImponibileCassa, valAlCassa, strRitenutaCassa, strNaturaCassa, strRifAmministrazioneCassa,
                                                                       strCodRifAmministrativoCedente, strCodTipoDocumento)
            par.Add("@XMLGenerato", bitXMLGenerato)
            par.Add("@XMLInviato", bitXMLInviato)
            ' A newly registered header always starts as not delivered, whatever the caller passes
            ' for the other XML flags.
            par.Add("@XMLConsegnato", False)
            par.Add("@DataCreazioneXML", dataCreazioneXML)
            par.Add("@DataInvioXML", dataInvioXML)
            par.Add("@NumProgressivo", intNumProgressivo)
            ' The year column comes from the document date, not from a separate argument, so it
            ' always agrees with DataDoc.
            par.Add("@Anno", dataDoc.Year)

            ' Each column name is its parameter key without the leading "@", so "@NumDoc" becomes
            ' NumDoc. Every key must therefore equal "@" plus the exact column name, including the
            ' accented "@EsigibilitàIVA".
            Dim colonne As New List(Of String)
            For Each k As String In par.Keys
                colonne.Add(k.Substring(1))
            Next
            ' The column list and the VALUES list both enumerate par.Keys of the same unmodified
            ' dictionary, so the nth column always pairs with the nth placeholder.
            cl._ExecuteNonQueryParam("INSERT INTO TabElencoFatturePA ([" & String.Join("], [", colonne) & "]) VALUES (" & String.Join(", ", par.Keys) & ")", par)

            ' Returns the highest ID among this document's rows. That is the row just inserted
            ' only if IDs grow with each insert.
            Return cl._sqlScalar_int("SELECT MAX(ID) FROM TabElencoFatturePA WHERE IDDocumento = '" & intIDDoc & "'", Nothing)
        End Function

        ''' <summary>Aggiorna la riga della fattura elettronica del documento; stato e date dell'XML restano quelli salvati.</summary>
        Public Sub ModificafatturaPA(ByVal intIDDoc As Integer, ByVal strDescrizioneDoc As String, ByVal dataDoc As Date, ByVal strNumDoc As String,
                                     ByVal strDocDiRiferimento As String, ByVal strCausale As String, ByVal strCausale2 As String, ByVal strCausale3 As String,
                                     ByVal strCondizioniPagamento As String, ByVal strRiferimentoSCTE As String, ByVal strEsigibilitaIVA As String, ByVal strSplitPayment As String,
                                     ByVal strCausalePagamRitenuta As String, ByVal strTipoRitenuta As String, ByVal strRifOrdAcquisto As String, ByVal strRifContratto As String,
                                     ByVal strFormatoTrasmissione As String, ByVal strCodiceValuta As String, ByVal strBolloVirtuale As String, ByVal valImportoBollo As Decimal,
                                     ByVal strTipoCassa As String, ByVal valAliquotaIVACassa As Decimal, ByVal valImportoContributoCassa As Decimal, ByVal valImponibileCassa As Decimal,
                                     ByVal valAlCassa As Decimal, ByVal strRitenutaCassa As String, ByVal strNaturaCassa As String, ByVal strRifAmministrazioneCassa As String,
                                     ByVal strCodRifAmministrativoCedente As String, ByVal strCodTipoDocumento As String)

            ' The XML status fields, dates and progressive number are deliberately not added here,
            ' so the UPDATE below never changes them.
            Dim par As Dictionary(Of String, Object) = ParametriTestata(intIDDoc, strDescrizioneDoc, dataDoc, strNumDoc, strDocDiRiferimento, strCausale, strCausale2, strCausale3,
                                                                       strCondizioniPagamento, strEsigibilitaIVA, strCausalePagamRitenuta, strTipoRitenuta, strFormatoTrasmissione,
                                                                       strCodiceValuta, strBolloVirtuale, valImportoBollo, strTipoCassa, valAliquotaIVACassa, valImportoContributoCassa,
                                                                       valImponibileCassa, valAlCassa, strRitenutaCassa, strNaturaCassa, strRifAmministrazioneCassa,
                                                                       strCodRifAmministrativoCedente, strCodTipoDocumento)
            ' Recomputed from the new date, so moving the document to another year also updates
            ' Anno.
            par.Add("@Anno", dataDoc.Year)
            Dim assegnazioni As New List(Of String)
            For Each k As String In par.Keys
                ' IDDocumento is skipped because it is the key of the WHERE clause. Every other
                ' parameter becomes a "[Column] = @Column" assignment.
                If k <> "@IDDocumento" Then assegnazioni.Add("[" & k.Substring(1) & "] = " & k)
            Next
            ' Matches on IDDocumento, not on the row ID. If a document has more than one header
            ' row, all of them receive the same values.
            cl._ExecuteNonQueryParam("UPDATE TabElencoFatturePA SET " & String.Join(", ", assegnazioni) & " WHERE IDDocumento = @IDDocumento", par)
        End Sub

        ''' <summary>Colonne comuni a inserimento e modifica della testata, come parametri "@Colonna".</summary>
        Private Function ParametriTestata(intIDDoc As Integer, strDescrizioneDoc As String, dataDoc As Date, strNumDoc As String, strDocDiRiferimento As String,
                                          strCausale As String, strCausale2 As String, strCausale3 As String, strCondizioniPagamento As String, strEsigibilitaIVA As String,
                                          strCausalePagamRitenuta As String, strTipoRitenuta As String, strFormatoTrasmissione As String, strCodiceValuta As String,
                                          strBolloVirtuale As String, valImportoBollo As Decimal, strTipoCassa As String, valAliquotaIVACassa As Decimal,
                                          valImportoContributoCassa As Decimal, valImponibileCassa As Decimal, valAlCassa As Decimal, strRitenutaCassa As String,
                                          strNaturaCassa As String, strRifAmministrazioneCassa As String, strCodRifAmministrativoCedente As String,
                                          strCodTipoDocumento As String) As Dictionary(Of String, Object)
            ' Builds the single stored causale. The first causale is trimmed, and causale 2 and 3
            ' are each appended on a new line when Len2 reports a nonzero length. For example,
            ' "Vendita", " Lotto 7 " and "Reso" become "Vendita", CRLF, "Lotto 7", CRLF, "Reso".
            Dim strCausaleCompleta As String = Testo(strCausale)
            For Each c As String In {strCausale2, strCausale3}
                If Len2(c) <> 0 Then strCausaleCompleta &= vbCrLf & Trim(c)
            Next
            ' Insertion order fixes the column order of the INSERT, and each key is also the
            ' column name. Renaming a key therefore renames the column written.
            Dim par As New Dictionary(Of String, Object)
            par.Add("@IDDocumento", intIDDoc)
            par.Add("@DescrizioneDoc", Testo(strDescrizioneDoc))
            par.Add("@DataDoc", dataDoc)
            par.Add("@NumDoc", Testo(strNumDoc))
            par.Add("@DocDiRiferimento", Testo(strDocDiRiferimento))
            par.Add("@CausaleFatturaPA", strCausaleCompleta)
            par.Add("@CondizioniPagamento", Testo(strCondizioniPagamento))
            ' The key keeps the accented letter because the column name is derived from it.
            par.Add("@EsigibilitàIVA", Testo(strEsigibilitaIVA))
            par.Add("@CausalePagamRitenuta", Testo(strCausalePagamRitenuta))
            par.Add("@TipoRitenuta", Testo(strTipoRitenuta))
            par.Add("@FormatoTrasmissione", Testo(strFormatoTrasmissione))
            par.Add("@CodiceValuta", Testo(strCodiceValuta))
            par.Add("@BolloVirtuale", Testo(strBolloVirtuale))
            par.Add("@ImportoBollo", valImportoBollo)
            par.Add("@TipoCassa", Testo(strTipoCassa))
            ' The cassa VAT rate is stored in the AliquotaIVA column, not in a column named after
            ' the cassa.
            par.Add("@AliquotaIVA", valAliquotaIVACassa)
            par.Add("@ImportoContributoCassa", valImportoContributoCassa)
            par.Add("@ImponibileCassa", valImponibileCassa)
            par.Add("@AlCassa", valAlCassa)
            par.Add("@RitenutaCassa", Testo(strRitenutaCassa))
            par.Add("@NaturaCassa", Testo(strNaturaCassa))
            par.Add("@RifAmministrazioneCassa", Testo(strRifAmministrazioneCassa))
            par.Add("@CodRifAmministrativoCedente", Testo(strCodRifAmministrativoCedente))
            par.Add("@CodTipoDocumento", Testo(strCodTipoDocumento))
            Return par
        End Function

        ''' <summary>Inserisce un documento di riferimento (ordine, contratto, DDT…) della fattura e ne restituisce l'ID.</summary>
        Public Function Registra_DettagliFatturaPA(ByVal intIDDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDoc As Integer, ByVal strDescrizioneDoc As String,
                                                   ByVal strNumDoc As String, ByVal dataDoc As Date, ByVal strNumItem As String, ByVal strCodCommessa As String,
                                                   ByVal strCodiceCup As String, ByVal strCodiceCig As String) As Integer
            ' Uses a fixed column list, so ParametriDettaglio must provide exactly these ten
            ' placeholders.
            cl._ExecuteNonQueryParam("INSERT INTO TabDocInclusiFatturePA ([IDDocumento], [IDDocIncluso], [IDTipoDoc], [DescrizioneDoc], [NumDoc], [DataDoc], [NumItem], [CodCommessa], [CodiceCup], [CodiceCIG]) " &
                                     "VALUES (@IDDocumento, @IDDocIncluso, @IDTipoDoc, @DescrizioneDoc, @NumDoc, @DataDoc, @NumItem, @CodCommessa, @CodiceCup, @CodiceCIG)",
                                     ParametriDettaglio(intIDDoc, intIDDocIncluso, intIDTipoDoc, strDescrizioneDoc, strNumDoc, dataDoc, strNumItem, strCodCommessa, strCodiceCup, strCodiceCig))
            ' As for the header, this returns the highest ID among the document's referenced rows,
            ' not an identity value of the insert.
            Return cl._sqlScalar_int("SELECT MAX(ID) FROM TabDocInclusiFatturePA WHERE IDDocumento = '" & intIDDoc & "'", Nothing)
        End Function

        Public Sub Modifica_DettagliFatturaPA(ByVal intIDDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDoc As Integer, ByVal strDescrizioneDoc As String,
                                              ByVal strNumDoc As String, ByVal dataDoc As Date, ByVal strNumItem As String, ByVal strCodCommessa As String,
                                              ByVal strCodiceCup As String, ByVal strCodiceCig As String, ByVal intID As Integer)
            Dim par As Dictionary(Of String, Object) = ParametriDettaglio(intIDDoc, intIDDocIncluso, intIDTipoDoc, strDescrizioneDoc, strNumDoc, dataDoc, strNumItem, strCodCommessa, strCodiceCup, strCodiceCig)
            par.Add("@ID", intID)
            cl._ExecuteNonQueryParam("UPDATE TabDocInclusiFatturePA SET [IDDocumento] = @IDDocumento, [IDDocIncluso] = @IDDocIncluso, [IDTipoDoc] = @IDTipoDoc, [DescrizioneDoc] = @DescrizioneDoc, " &
                                     "[NumDoc] = @NumDoc, [DataDoc] = @DataDoc, [NumItem] = @NumItem, [CodCommessa] = @CodCommessa, [CodiceCup] = @CodiceCup, [CodiceCIG] = @CodiceCIG WHERE ID = @ID", par)
        End Sub

        ''' <summary>
        ''' Builds the ten parameters shared by insert and update of a referenced document. Strings
        ''' go through Testo, and an unset date becomes NULL.
        ''' </summary>
        Private Function ParametriDettaglio(intIDDoc As Integer, intIDDocIncluso As Integer, intIDTipoDoc As Integer, strDescrizioneDoc As String, strNumDoc As String,
                                            dataDoc As Date, strNumItem As String, strCodCommessa As String, strCodiceCup As String, strCodiceCig As String) As Dictionary(Of String, Object)
            Dim par As New Dictionary(Of String, Object)
            par.Add("@IDDocumento", intIDDoc)
            par.Add("@IDDocIncluso", intIDDocIncluso)
            par.Add("@IDTipoDoc", intIDTipoDoc)
            par.Add("@DescrizioneDoc", Testo(strDescrizioneDoc))
            par.Add("@NumDoc", Testo(strNumDoc))
            ' A date never set (Date.MinValue) is stored as NULL.
            par.Add("@DataDoc", If(dataDoc = Date.MinValue, CObj(DBNull.Value), dataDoc))
            par.Add("@NumItem", Testo(strNumItem))
            par.Add("@CodCommessa", Testo(strCodCommessa))
            par.Add("@CodiceCup", Testo(strCodiceCup))
            par.Add("@CodiceCIG", Testo(strCodiceCig))
            Return par
        End Function

        ''' <summary>
        ''' Normalises every text parameter of these writes: Nothing becomes "" and other values
        ''' lose leading and trailing spaces, so "  ABC " is stored as "ABC". Text columns written
        ''' here therefore receive an empty string rather than NULL.
        ''' </summary>
        Private Shared Function Testo(ByVal valore As String) As String
            If valore Is Nothing Then Return ""
            Return Trim(valore)
        End Function

    End Class

End Module
