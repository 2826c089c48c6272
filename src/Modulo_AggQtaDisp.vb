Imports System.Data.SqlClient
Imports System.String
''' <summary>
''' Writes one stock movement as a new row in MovimentazioneArticoli, taking almost every column
''' from the caller's arguments. Net and VAT-inclusive totals are computed here through CalcoloIVA.
''' For a load (CARICO) that is not a quantity adjustment, the article's last supplier is recorded
''' first. A single parameterised INSERT then runs on a connection that is opened and disposed
''' inside this call. Null text arguments are turned into empty strings or DBNull before binding,
''' and the company and till identifiers are read from shared values rather than passed in.
''' </summary>
Module Modulo_AggQtaDisp


    ''' <summary>
    ''' Only strTipoMovimento decides which quantity drives the totals; qtaCarico and qtaScarico are
    ''' both stored unchanged whatever the movement type.
    ''' </summary>
    Public Sub SQL_InserisciMovimentiInMagazzino(dteDataOperazione As Date, intIDCateg As Integer, strCategoria As String, intIDArt As Integer, strCodArt As String, strDescr As String, intIDAnagrafica As Integer,
                                                        ragSoc_Nominativo As String, qtaCarico As Single, qtaScarico As Single, przUnitario As Decimal, strCausale As String, intAnnoDOc As Integer,
                                                       percentRic As Single, intIDListino As Integer, intIDDOc As Integer, intIDTipoDoc As Integer, intIDDettDoc As Integer,
                                                       intIDMag As Integer, intID_Utente As Integer, intIDCodIva As Integer, Aliq_IVA As Decimal, intIDTipoCOnto As Integer,
                                                   strTipoMovimento As String, NumSerialeLotto As String, _DataScadLotto As Date?,
                                                   IntIDTipologiaArt As Integer, sconto1 As Single, sconto2 As Single, sconto3 As Single, valEcoContributo As Decimal,
                                                   _DataFattFornitore As Date?, strNumFattFornitore As String, valQtaInArrivo As Single, strMagazzino As String, intIDTipoContatto As Integer,
                                                   strTipologiaConto As String, intIDAArtAssemblato As Integer, intIDTaglia As Integer, intIDColore As Integer,
                                                   strTaglia As String, strColore As String, intIDFornRiferimento As Integer, NomeFornRiferimento As String,
                                                   _DataProdLotto As Date?, bitReso As Boolean, strNote As String, ValPrzAcqScontato As Decimal,
                                                   ValPrzAcqScontatoIvato As Decimal, bitStatoInvioSuWeb As Boolean, intIDMovArtTabWeb As Integer)


        ' The three optional dates go through DbDateOrNull, and whatever it returns is bound
        ' directly to the Scadenza, DataFattFornitore and DataProduzioneLotto parameters.
        Dim _DataScadenzaLotto As Object = Mod_SqlDataHelper.DbDateOrNull(_DataScadLotto)
        Dim _DataFatturaFornitore As Object = Mod_SqlDataHelper.DbDateOrNull(_DataFattFornitore)
        Dim _DataProduzioneLotto As Object = Mod_SqlDataHelper.DbDateOrNull(_DataProdLotto)

        ' Both totals start at zero, so any movement type other than "CARICO" or "SCARICO" is
        ' stored with zero totals.
        Dim dblTotImportoNetto As Decimal
        Dim dblTotImportoIvato As Decimal

        ' Example, assuming CalcoloIVA rounds to 2 decimals and intIDCodIva carries 22%: a load of
        ' 3 units at 10.00 gives net 30.00 and VAT-inclusive 36.60.
        If strTipoMovimento = "CARICO" Then
            dblTotImportoNetto = przUnitario * qtaCarico
            dblTotImportoIvato = CalcoloIVA(dblTotImportoNetto, intIDCodIva)

            ' Every load except one with causale "Rettifica quantità" updates the article's last
            ' supplier. That update runs as its own call before the insert, so it has already
            ' happened if the insert below then fails.
            If strCausale <> "Rettifica quantità" Then
                SQL_AggiornaUltimoFornitoreInTabArticoli(intIDArt, intIDAnagrafica, ragSoc_Nominativo)
            End If
        ElseIf strTipoMovimento = "SCARICO" Then
            ' A SCARICO works the same way as a load, but uses qtaScarico.
            dblTotImportoNetto = przUnitario * qtaScarico
            dblTotImportoIvato = CalcoloIVA(dblTotImportoNetto, intIDCodIva)
        End If


        ' Every row written by this method is marked "INS".
        Dim strTipoOperazione As String = "INS"

        ' Column names, VALUES placeholders and the AddWithValue calls below must stay in step.
        ' Parameters bind by name, so their order below does not matter, but a placeholder with no
        ' matching AddWithValue makes the command fail when it runs.
        Dim CmdSql_str As String = "INSERT INTO MovimentazioneArticoli ([DataOperazione], [IDcategorie], [categoria], " _
                & "[IDArticolo], [CodiceArticolo], [Descrizione], [IDAnagrafica],[RagSociale_DescNominativo], [Caricato], [Scaricato], [PrezzoUnitario], [IDRegistro], [Causale], [AnnoDocumento], " _
                & "[percRicarico], [IDListino], [IDDocumento], [IDTipoDoc], [IDMagazzino], [IDArtAssemblato], " _
                & "[IDUtente], [IDAliqIva], [AliqIva], [IDAzienda], [TipoContatto], [QtaInArrivo], " _
                & "[PrzUnitarioIvato], [ImportoTotale], [ImportoTotIvato], [EcoContributo], [Sconto1], [Sconto2], [Sconto3], " _
                & "[IDDettDoc], [Magazzino], [IDTipoConto], [TipologiaConto], [TipoMovimento], [SerialeLotto], [Scadenza], " _
                & "[IDTipologiaArticolo], [DataFattFornitore], [NumFattFornitore],[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto], [Reso], [Note],[PrzAcqScontato],[PrzAcqScontatoIvato],[StatoInvioSuWeb], [TipoOperazione],[IDCassa],[IDMovArtTabWeb])" _
                & " VALUES (@DataOperazione, @IDcategorie, @categoria, @IDArticolo, @CodiceArticolo," _
                & " @Descrizione, @IDAnagrafica, @RagSociale_DescNominativo, @Caricato, @Scaricato, @PrezzoUnitario, @IDRegistro, @Causale, @AnnoDocumento," _
                & " @percRicarico, @IDListino, @IDDocumento, @IDTipoDoc, @IDMagazzino, @IDArtAssemblato, " _
                & "@IDUtente, @IDAliqIva, @AliqIva, @IDAzienda ,@TipoContatto, @QtaInArrivo," _
                & " @PrzUnitarioIvato, @ImportoTotale, @ImportoTotIvato, @EcoContributo, @Sconto1, @Sconto2, @Sconto3," _
                & " @IDDettDoc, @Magazzino, @IDTipoConto, @TipologiaConto, @TipoMovimento, @SerialeLotto, @Scadenza," _
                & " @IDTipologiaArticolo, @DataFattFornitore, @NumFattFornitore,@IDTaglia,@Taglia,@IDColore,@Colore,@IdFornitoreRiferimento,@NomeFornitoreRiferimento,@DataProduzioneLotto, @Reso, @Note, @PrzAcqScontato, @PrzAcqScontatoIvato,@StatoInvioSuWeb,@TipoOperazione, @IDCassa, @IDMovArtTabWeb ) "


        ' The Using block disposes the connection even when the insert throws.
        Using connessione As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd_sql As New SqlCommand(CmdSql_str, connessione)
            cmd_sql.Parameters.AddWithValue("@TipoOperazione", strTipoOperazione)
            cmd_sql.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            cmd_sql.Parameters.AddWithValue("@IDMovArtTabWeb", intIDMovArtTabWeb)
            cmd_sql.Parameters.AddWithValue("@DataProduzioneLotto", _DataProduzioneLotto)
            cmd_sql.Parameters.AddWithValue("@IdFornitoreRiferimento", intIDFornRiferimento)
            ' Null text arguments are stored as empty strings here and in most fields below; only
            ' SerialeLotto and NumFattFornitore get DBNull instead.
            If NomeFornRiferimento Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@NomeFornitoreRiferimento", "")
            Else
                cmd_sql.Parameters.AddWithValue("@NomeFornitoreRiferimento", NomeFornRiferimento)
            End If

            cmd_sql.Parameters.AddWithValue("@DataOperazione", dteDataOperazione)
            cmd_sql.Parameters.AddWithValue("@IDcategorie", intIDCateg)
            If strCategoria Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@categoria", "")
            Else
                cmd_sql.Parameters.AddWithValue("@categoria", strCategoria)
            End If
            cmd_sql.Parameters.AddWithValue("@IDArticolo", intIDArt)
            If strCodArt Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@CodiceArticolo", "")
            Else
                cmd_sql.Parameters.AddWithValue("@CodiceArticolo", strCodArt)
            End If
            If strDescr Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Descrizione", "")
            Else
                cmd_sql.Parameters.AddWithValue("@Descrizione", strDescr)
            End If
            cmd_sql.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            If ragSoc_Nominativo Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@RagSociale_DescNominativo", "")
            Else
                cmd_sql.Parameters.AddWithValue("@RagSociale_DescNominativo", ragSoc_Nominativo)
            End If
            cmd_sql.Parameters.AddWithValue("@Caricato", qtaCarico)
            cmd_sql.Parameters.AddWithValue("@Scaricato", qtaScarico)
            cmd_sql.Parameters.AddWithValue("@PrezzoUnitario", przUnitario)
            ' IDRegistro is always written as 0 by this method.
            cmd_sql.Parameters.AddWithValue("@IDRegistro", 0)
            If strCausale Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Causale", "")
            Else
                cmd_sql.Parameters.AddWithValue("@Causale", strCausale)
            End If
            cmd_sql.Parameters.AddWithValue("@AnnoDocumento", intAnnoDOc)
            cmd_sql.Parameters.AddWithValue("@percRicarico", percentRic)
            cmd_sql.Parameters.AddWithValue("@IDListino", intIDListino)
            cmd_sql.Parameters.AddWithValue("@IDDocumento", intIDDOc)
            cmd_sql.Parameters.AddWithValue("@IDTipoDoc", intIDTipoDoc)
            cmd_sql.Parameters.AddWithValue("@IDMagazzino", intIDMag)
            cmd_sql.Parameters.AddWithValue("@IDArtAssemblato", intIDAArtAssemblato)
            cmd_sql.Parameters.AddWithValue("@IDUtente", intID_Utente)
            cmd_sql.Parameters.AddWithValue("@IDAliqIva", intIDCodIva)
            ' AliqIva stores the rate the caller passed, while all computed amounts use the rate
            ' that CalcoloIVA looks up from intIDCodIva, so the two values come from different
            ' sources.
            cmd_sql.Parameters.AddWithValue("@AliqIva", Aliq_IVA)
            ' IDAzienda comes from intIDAziendaCorrente and is not a parameter of this method.
            cmd_sql.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cmd_sql.Parameters.AddWithValue("@TipoContatto", intIDTipoContatto)
            cmd_sql.Parameters.AddWithValue("@QtaInArrivo", valQtaInArrivo)
            ' Each CalcoloIVA call looks the rate up again and rounds on its own. With 2 decimals
            ' and 22%, a price of 0.04 gives 0.05, but 10 units give a VAT-inclusive total of
            ' 0.49, not 10 × 0.05.
            cmd_sql.Parameters.AddWithValue("@PrzUnitarioIvato", CalcoloIVA(przUnitario, intIDCodIva))
            cmd_sql.Parameters.AddWithValue("@ImportoTotale", dblTotImportoNetto)
            cmd_sql.Parameters.AddWithValue("@ImportoTotIvato", dblTotImportoIvato)
            cmd_sql.Parameters.AddWithValue("@EcoContributo", valEcoContributo)
            cmd_sql.Parameters.AddWithValue("@Sconto1", sconto1)
            cmd_sql.Parameters.AddWithValue("@Sconto2", sconto2)
            cmd_sql.Parameters.AddWithValue("@Sconto3", sconto3)
            cmd_sql.Parameters.AddWithValue("@IDDettDoc", intIDDettDoc)
            If strMagazzino Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Magazzino", "")
            Else
                cmd_sql.Parameters.AddWithValue("@Magazzino", strMagazzino)
            End If
            cmd_sql.Parameters.AddWithValue("@IDTipoConto", intIDTipoCOnto)
            If strTipologiaConto Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@TipologiaConto", "")
            Else
                cmd_sql.Parameters.AddWithValue("@TipologiaConto", strTipologiaConto)
            End If
            'TIPO DI MOVIMENTAZIONE- DEVE COMPARIRE SU FRMstatPeriodica spiegato in dettaglio (carico - reso client - vendita)
            If strTipoMovimento Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@TipoMovimento", "")
            Else
                cmd_sql.Parameters.AddWithValue("@TipoMovimento", strTipoMovimento)
            End If

            ' A serial that is null or that Len2 reports as zero length becomes DBNull; otherwise
            ' it is bound as given.
            If NumSerialeLotto Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@SerialeLotto", DBNull.Value)
            ElseIf VerificaLunghezzaNulla.Len2(NumSerialeLotto) = 0 Then
                cmd_sql.Parameters.AddWithValue("@SerialeLotto", DBNull.Value)
            Else
                cmd_sql.Parameters.AddWithValue("@SerialeLotto", NumSerialeLotto)
            End If
            cmd_sql.Parameters.AddWithValue("@Scadenza", _DataScadenzaLotto)
            cmd_sql.Parameters.AddWithValue("@IDTipologiaArticolo", IntIDTipologiaArt)
            ' Only Nothing becomes DBNull here; an empty string is stored as is.
            If strNumFattFornitore Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@NumFattFornitore", DBNull.Value)
            Else
                cmd_sql.Parameters.AddWithValue("@NumFattFornitore", strNumFattFornitore)
            End If
            cmd_sql.Parameters.AddWithValue("@DataFattFornitore", _DataFatturaFornitore)
            cmd_sql.Parameters.AddWithValue("@IDTaglia", intIDTaglia)
            cmd_sql.Parameters.AddWithValue("@IDColore", intIDColore)
            If strTaglia Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Taglia", "").ToString()
            Else
                cmd_sql.Parameters.AddWithValue("@Taglia", strTaglia).ToString()
            End If
            If strColore Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Colore", "").ToString()
            Else
                cmd_sql.Parameters.AddWithValue("@Colore", strColore).ToString()
            End If
            ' Both branches bind the value of bitReso.
            If bitReso = False Then
                cmd_sql.Parameters.AddWithValue("@Reso", False)
            Else
                cmd_sql.Parameters.AddWithValue("@Reso", bitReso)
            End If
            If strNote Is Nothing Then
                cmd_sql.Parameters.AddWithValue("@Note", "")
            Else
                cmd_sql.Parameters.AddWithValue("@Note", strNote)
            End If
            cmd_sql.Parameters.AddWithValue("@PrzAcqScontato", ValPrzAcqScontato)
            cmd_sql.Parameters.AddWithValue("@PrzAcqScontatoIvato", ValPrzAcqScontatoIvato)
            ' IDCassa comes from the shared _IdentificativoCASSA value.
            cmd_sql.Parameters.AddWithValue("@IDCassa", _IdentificativoCASSA)
            ' The connection is opened only after all parameters are bound. Nothing is caught
            ' here, so a failed insert raises its exception to the caller.
            connessione.Open()
            cmd_sql.ExecuteNonQuery()
        End Using


    End Sub

End Module
