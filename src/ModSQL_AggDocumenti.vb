Imports System.Data.SqlClient
Imports ObveVik.VariabiliGlobali

''' <summary>
''' Every routine in this module opens its own SqlConnection from the shared connection string. No
''' two statements share a transaction, so each one commits as soon as it runs. In the composite
''' routines, the order of calls therefore decides what is already written if a later step raises or
''' shows an error.
''' </summary>
Module ModSQL_AggDocumenti

    ''' <summary>
    ''' Returns True when the current company (intIDAziendaCorrente) has at least one document for
    ''' the given contact, and False when it has none. Any exception lands in the Catch. There the
    ''' Nothing is converted to the Boolean default False, so a database error reads the same as "no
    ''' documents".
    ''' </summary>
    Public Function SQL_verEsistenzaDocPerNominativo(ByVal intIDAnagrafica As Integer) As Boolean
        ' The integers are embedded as quoted literals. SQL Server converts them implicitly to the
        ' numeric type of IDAnagrafica and IDAzienda.
        Dim sqlString As String = " SELECT COUNT(*) FROM TabDocumenti WHERE IDAnagrafica = '" & intIDAnagrafica & "' " &
            "AND IDAzienda = '" & intIDAziendaCorrente & "'"
        Dim bitEsito As Boolean
        Using connSQL As New SqlConnection(strConnServer)
            Dim sqlCmd As New SqlCommand(sqlString, connSQL)
            Try
                connSQL.Open()
                ' COUNT(*) always returns exactly one row, so ExecuteScalar never yields DBNull
                ' here. Any count of 1 or more maps to True.
                Dim counter As Integer = Convert.ToInt32(sqlCmd.ExecuteScalar())
                If counter = 0 Then
                    bitEsito = False
                Else
                    bitEsito = True
                End If
                connSQL.Close()
                Return bitEsito
            Catch ex As System.Exception
                ' For a Boolean function, Nothing becomes False. A caller cannot tell a failed
                ' query from an empty result.
                Return Nothing
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Counts documents by IDDocumento alone, without the company filter the check above applies.
    ''' The answer is True for any existing row and False for none or on error.
    ''' </summary>
    Public Function SQL_verificaEsistenzaDoc(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer) As Boolean
        Dim sqlString As String = " SELECT COUNT(*) FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
        Dim bitEsito As Boolean
        Using connSQL As New SqlConnection(strConnServer)
            Dim sqlCmd As New SqlCommand(sqlString, connSQL)
            Try
                connSQL.Open()
                Dim counter As Integer = Convert.ToInt32(sqlCmd.ExecuteScalar())
                If counter = 0 Then
                    bitEsito = False
                Else
                    bitEsito = True
                End If
                connSQL.Close()
                Return bitEsito
            Catch ex As System.Exception
                Return Nothing
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the label used to describe a document type. Types 1, 6 and 4 take their text from
    ''' the print-heading helpers. Every other type reads Descrizione from TipoDocumento. Type 14
    ''' (sales DDT) is not among the heading cases, so its label comes from the table even though
    ''' SQL_RegistraNuovoDoc groups it with type 1.
    ''' </summary>
    Public Function DSFiltraDescrDocumento(ByVal intTipoDocumento As Integer) As String
        Dim StrSql As String = "SELECT Descrizione FROM TipoDocumento WHERE IDTipoDocumento = '" & intTipoDocumento & "'"
        ' The query string above is only sent when the Else branch is reached. For example, type 2
        ' runs SELECT Descrizione ... WHERE IDTipoDocumento = '2', while type 1 never touches the
        ' database here.
        If intTipoDocumento = 1 Then 'DDT
            Return _IntestStampeDDT()
        ElseIf intTipoDocumento = 6 Then 'PREVENTIVO
            Return _IntestStampePrev()
        ElseIf intTipoDocumento = 4 Then
            Return _IntestStampeOrdiniAcq()
        Else
            Return cl.sqlScalar_str(StrSql)
        End If
    End Function

    ''' <summary>
    ''' Returns the CodDocumento stored on the header. For type 2 this is the code that
    ''' SQL_RegistraNuovoDoc and SQL_ModificaDoc test against FIMM, FACC and FPRO to choose the
    ''' invoice label.
    ''' </summary>
    Public Function SQL_RicavaTipoFatt(ByVal intIDDoc As Integer) As String
        Dim strSQL As String = "SELECT CodDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
        Return cl.sqlScalar_str(strSQL)
    End Function

    ''' <summary>
    ''' Removes the commission rows tied to one document and type. Any error is shown in a message
    ''' box and swallowed. SQL_ProcEliminazioneDocumento therefore carries on with the next deletion
    ''' step even if this one fails.
    ''' </summary>
    Public Sub SQL_EliminaRifDocInlencoProvvigioni(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Try
            Dim strSQL As String
            Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
            connSQL.Open()
            strSQL = "DELETE FROM ElencoProvvigioni  WHERE IDDoc = '" & intIDDoc & "' AND TipoDoc = '" & intIDTipoDoc & "'"
            Dim cmd As New SqlCommand(strSQL, connSQL)
            cmd.ExecuteNonQuery()
            connSQL.Close()
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaRifDocInlencoProvvigioni(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the accounting journal rows for the document and type. As with the commission
    ''' cleanup, an error is shown and swallowed, so the caller's deletion sequence keeps going.
    ''' </summary>
    Public Sub SQL_EliminaInPrimaNotaContabile(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Try
            Dim strSQL As String
            Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
            connSQL.Open()
            strSQL = "DELETE FROM TabPrimaNotaContabile  WHERE IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intIDTipoDoc & "'"
            Dim cmd As New SqlCommand(strSQL, connSQL)
            cmd.ExecuteNonQuery()
            connSQL.Close()
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInPrimaNotaContabile(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the header row of a document. In web mode it also releases the document's
    ''' number in TabNumerazioneDoc. Detail rows are removed separately by
    ''' SQL_DeleteDettagliDocumento.
    ''' </summary>
    Public Sub SQL_DeleteDocumento(ByVal intIDDOc As Integer)
        Dim strSQL As String

        Dim connSQL As New SqlConnection(strConnServer)
        connSQL.Open()

        ' Numerazione and TipoDocumento must be read before the DELETE. Once the header row is
        ' gone, nothing is left to identify which number reservation to remove.
        Dim numerazione As String = cl.sqlScalar_str("SELECT Numerazione  FROM TabDocumenti WHERE IDDocumento = '" & intIDDOc & "'")
        Dim TipoDoc As Integer = cl._sqlScalar_int("SELECT TipoDocumento  FROM TabDocumenti WHERE IDDocumento = '" & intIDDOc & "'", Nothing)

        strSQL = "DELETE FROM TabDocumenti  WHERE IDDocumento = '" & intIDDOc & "'"
        Dim cmd As New SqlCommand(strSQL, connSQL)
        cmd.ExecuteNonQuery()
        connSQL.Close()

        ' The numbering row is keyed on type plus numbering text. Single quotes in the numbering
        ' are doubled so the literal stays well formed inside the command sent through
        ' myServiceEvraLix.
        If bitModalitàWeb Then
            myServiceEvraLix._sql_comando("DELETE FROM TabNumerazioneDoc WHERE TipoDocumento = '" & TipoDoc & "' AND Numerazione = '" & Replace(numerazione, "'", "''") & "'")
        End If
    End Sub

    ''' <summary>
    ''' Chooses the detail table from the document type. Types 3 and 13 keep their lines in
    ''' TabRegFatturaPagamenti_Dettaglio, and every other type uses TabDocumenti_Dettaglio. For
    ''' example, passing type 13 leaves any TabDocumenti_Dettaglio rows with the same ID untouched.
    ''' </summary>
    Public Sub SQL_DeleteDettagliDocumento(ByVal intIDDOc As Integer, ByVal intIDTipoDoc As Integer)
        Dim strSQL As String

        Dim connSQL As New SqlConnection(strConnServer)
        connSQL.Open()

        ' Or evaluates both comparisons. The outcome is simply whether the type is 3 or 13.
        If intIDTipoDoc = 3 Or intIDTipoDoc = 13 Then
            strSQL = "DELETE FROM TabRegFatturaPagamenti_Dettaglio  WHERE IDDocumento = '" & intIDDOc & "'"
        Else
            strSQL = "DELETE FROM TabDocumenti_Dettaglio  WHERE IDDocumento = '" & intIDDOc & "'"
        End If

        Dim cmd As New SqlCommand(strSQL, connSQL)
        cmd.ExecuteNonQuery()

        connSQL.Close()
    End Sub

    ''' <summary>
    ''' Always targets TabRegFatturaPagamenti_Dettaglio, whatever the document type. It is the
    ''' fixed-table counterpart of the type-3/13 branch of SQL_DeleteDettagliDocumento.
    ''' </summary>
    Public Sub SQL_DeleteDettagliFattFornitore(ByVal intIDDOc As Integer)
        Dim strSQL As String

        Dim connSQL As New SqlConnection(strConnServer)
        connSQL.Open()

        strSQL = "DELETE FROM TabRegFatturaPagamenti_Dettaglio  WHERE IDDocumento = '" & intIDDOc & "'"
        Dim cmd As New SqlCommand(strSQL, connSQL)
        cmd.ExecuteNonQuery()

        connSQL.Close()
    End Sub

    ''' <summary>
    ''' Inserts a new header row in TabDocumenti and then records a Creation (or Synchronisation)
    ''' entry in the activity log. It checks the document date first and builds the descriptive text
    ''' from the type. Every value is bound as a parameter. Detail rows, stock movements and
    ''' numbering are not written here.
    ''' </summary>
    Sub SQL_RegistraNuovoDoc(ByVal intIDTipoDoc As Integer, ByVal strCodDoc As String, ByVal intIDAnagrafica As Integer, ByVal intIDTipoContatto As Integer, ByVal intIDTipologiaNominativo As Integer, ByVal strRagSocNominativo As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strCap As String, ByVal strNazione As String, ByVal strPiva As String, ByVal strCOdFiscale As String, ByVal strDenominazione_D2 As String, ByVal strIndirizzo_D2 As String, ByVal strCittà_D2 As String, ByVal strProvincia_D2 As String, ByVal strCap_D2 As String, ByVal strNazione_D2 As String, ByVal intIDDestinazione As Integer, ByVal intNumDoc As Integer, ByVal strNumFattSec As String, ByVal strNumerazione As String, ByVal intIDannoDoc As Integer, ByVal _DataDoc As Date, ByVal strMOdPagamento As String, ByVal strSpedizioneMezzo As String, ByVal strCausaleTrasporto As String, ByVal strPorto As String, ByVal strVettore As String, ByVal strColliAspetto As String, ByVal strColliNum As String, ByVal valScontoTot As Single, ByVal valTotImponibile As Decimal, ByVal valtotIva As Decimal, ByVal valTotIvato As Decimal, ByVal valNettoAPagare As Decimal, ByVal strPeso As String, ByVal strNoteGeneriche As String, ByVal _DataInizioTrasporto As Date?, ByVal strOraTrasporto As String, ByVal intIDModPagamento As Integer, ByVal intIDUtente As Integer, ByVal intIDAgente As Integer, ByVal strDescrizioneSpesa As String, ByVal valAliqIVASpese As Decimal, ByVal valPrezzoSpesa As Decimal, ByVal strNotePièDiPagina As String, ByVal valTotCosto As Decimal, ByVal valTotRicavo As Decimal, ByVal valPercRitAcconto As Single, ByVal valPercRitAccSuImpon As Single, ByVal valRitAcconto As Single, ByVal valContante As Single, ByVal valresto As Single, ByVal valtotSaldato As Decimal, ByVal valTotSaldoResiduo As Decimal, ByVal valAcconto As Decimal, ByVal bitPagato As Boolean, ByVal strNumFattFornitore As String, ByVal _DataFattFornitore As Date?, ByVal strNumDDT As String, ByVal _DataDDT As Date?, ByVal strIDCassa As String, ByVal strOra As String, ByVal bitScontrinoEmesso As Boolean, ByVal intIDCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitIvaPerCassa As Boolean, ByVal intIDCentroDicosto As Integer, ByVal strRifOrdineCliente As String, ByVal strStatoLavoro As String, ByVal strResponsabileTecnico As String, ByVal strDifettoRiscontrato As String, ByVal strInterventoEseguito As String, ByVal strDataConsegna As String, ByVal intIDVeicoloCliente As Integer, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTarga As String, ByVal strKmPercorsi As String, ByVal strTelaio As String, ByVal intIDBancaAzienda As Integer, ByVal strOraConsegna As String, ByVal strDataIngresso As String, ByVal bitStatoInvioSuWeb As Boolean, ByVal valTotaleVenduto As Decimal, ByVal valPercRicavo As Decimal, ByVal bitDocConPrzIvati As Boolean, ByVal strStatoSchedaIntervento As String, ByVal strDescrizioneLavori As String, ByVal strSegnalazioni As String, ByVal strListaDanni As String, ByVal strSpesaPreventivo As String, ByVal strLibero1 As String, ByVal strLibero2 As String, ByVal strLibero3 As String, ByVal intIDSpesaDoc As Integer, ByVal frmName As String)

        Dim strDescrDoc As String
        ' A newly inserted document is always stored as not exported.
        Dim bitEsportato As Boolean = False
        Dim intIDDocGen As Integer
        Dim intIDtipodocGen As Integer
        Dim strSTatoDoc As String

        ' A new document starts with no generated-document link (0 and 0) and an empty status.
        ' SQL_ReimpostaStatoEmissioneFattura and RipristinaRiferimentiINDocINclusoDopoEliminazione
        ' fill these columns in later, when the document is included in another one.
        intIDDocGen = 0 : intIDtipodocGen = 0 : strSTatoDoc = ""

        Dim strAnnoDocumento As String = Convert.ToString(intIDannoDoc)

        ' Each date is turned into the object bound to its parameter. The check below relies on
        ' DbDateValue being able to return DBNull.Value. Only the document date is mandatory,
        ' while the transport, supplier-invoice and DDT dates may end up NULL.
        Dim _DataDocVal As Object = DbDateValue(_DataDoc)
        Dim _DataInizioTrasportoVal As Object = DbDateValue(_DataInizioTrasporto)
        Dim _DataFattFornitoreVal As Object = DbDateValue(_DataFattFornitore)
        Dim _DataDDTVal As Object = DbDateValue(_DataDDT)
        ' An invalid document date is rejected before any connection is opened, so nothing is
        ' written and no log entry is made.
        If _DataDocVal Is DBNull.Value Then
            Throw New Exception("Data documento non valida.")
        End If

        'Mi ricavo la stringa dell'entità della data
        Dim StrDataDoc As String = ""
        Dim strDataFattFornitore As String = ""
        Dim strDataDDT As String = ""

        StrDataDoc = DataPerDescrizione(_DataDoc)
        strDataFattFornitore = DataPerDescrizione(_DataFattFornitore)
        strDataDDT = DataPerDescrizione(_DataDDT)

        ' Picks the base label and decides whether the transport date is kept. Type 2 is labelled
        ' from CodDocumento. FIMM and FPRO force DataTrasporto to NULL, while FACC keeps it. A
        ' type 2 with any other code leaves strDescrDoc as Nothing, and the later concatenation
        ' then starts from an empty string.
        Select Case intIDTipoDoc
            Case 1, 14 '1=DDT ; 14=DDT Vendita
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
            Case 2
                ' These codes are the CodDocumento values returned by SQL_RicavaTipoFatt.
                If strCodDoc = "FIMM" Then
                    strDescrDoc = "Fattura Immediata"
                    _DataInizioTrasportoVal = DBNull.Value
                ElseIf strCodDoc = "FACC" Then
                    strDescrDoc = "Fattura Accompagnatoria"
                ElseIf strCodDoc = "FPRO" Then
                    strDescrDoc = "Fattura Proforma"
                    _DataInizioTrasportoVal = DBNull.Value
                End If
            Case 4, 5, 6, 7, 8, 12
                _DataInizioTrasporto = Nothing
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
            Case Else
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
                _DataInizioTrasporto = Nothing
        End Select

        Dim strSql As String

        ' Columns and @ placeholders are listed in matching order. Every placeholder must receive
        ' a parameter below, or ExecuteNonQuery fails with an undeclared-variable error. Adding a
        ' column means extending both lists and binding a new parameter.
        strSql = "INSERT INTO TabDocumenti ([IDAzienda], [TipoDocumento], [CodDocumento], " &
                 "[IDAnagrafica], [TipoContatto], [IDTipologiaNominativo], [RagSociale_Nominativo], " &
                 "[Indirizzo], [Città], [Provincia], [Cap], [Nazione], [Piva], [CodiceFiscale], " &
                 "[Denominazione_D2], [Indirizzo_D2], [Città_D2], [Provincia_D2], [Cap_D2], [Nazione_D2], " &
                 "[IDDestinazione], [NumeroDocumento], [NumSec], [Numerazione], [AnnoDocumento], [DataDocumento], " &
                 "[ModalitàPagamento], [SpedizioneMezzo], [CausaleTrasporto], [Porto], [Vettore], " &
                 "[ColliAspetto], [ColliNum], [Sconto], [TotaleImponibile], [TotaleIVA], [TotaleIvato], [NettoAPagare], " &
                 "[Peso], [NoteGeneriche], [DataTrasporto], [OraTrasporto], [IDModPagamento], " &
                 "[IDUtente], [IDAgente], [IDSpesaDoc], [DescrizioneSpesa], [AliqIVASpesa], [PrezzoSpesa], " &
                 "[NotePieDiPagina], [TotaleCosto], [TotaleRicavo], [percRitAcconto], [percSuImponRitAcc], [RitAcconto], " &
                 "[Contante], [Resto], [TotaleSaldato], [TotaleSaldoResiduo], [Esportato], [Acconto], [Pagato], [DescrizioneDoc], " &
                 "[StatoDocumento], [IDDocGenerato], [IDTipoDocGenerato], [NumFattFornitore], [DataFattFornitore], " &
                 "[NumDDT], [DataDDT], [IDCassa], [Ora], [ScontrinoEmesso],[IDcategoriaCliente], [IvaSospesa], [IvaPerCassa], " &
                 "[IDCentroDiCosto], [RifOrdine], [StatoLavoro], [ResponsabileTecnico], [DifettoRiscontrato], [InterventoEseguito], " &
                 "[DataConsegna], [IDVeicoloCliente], [Marca], [ModelloAutomezzo], [Targa], [KmPercorsi], [Telaio]," &
                 "[IDBanca],[OraConsegna],[DataIngresso],[StatoInvioSuWeb], [TipoOperazione], [TotaleVenduto], [PercRicavo], [DocConPrzIvati], " &
                 " [StatoSchedaIntervento],[DescrizioneLavori],[Segnalazioni],[ListaDanni],[SpesaPreventivo], " &
                 " [Libero1], [Libero2], [Libero3]) " &
                 "VALUES (@IDAzienda, @TipoDocumento, @CodDocumento, " &
                         "@IDAnagrafica, @TipoContatto, @IDTipologiaNominativo, @RagSociale_Nominativo, " &
                         "@Indirizzo, @Città, @Provincia, @Cap, @Nazione, @Piva, @CodiceFiscale, " &
                         "@Denominazione_D2, @Indirizzo_D2, @Città_D2, @Provincia_D2, @Cap_D2, @Nazione_D2, " &
                         "@IDDestinazione, @NumeroDocumento, @NumSec, @Numerazione, @AnnoDocumento, @DataDocumento, " &
                         "@ModalitàPagamento, @SpedizioneMezzo, @CausaleTrasporto, @Porto, @Vettore, " &
                         "@ColliAspetto, @ColliNum, @Sconto, @TotaleImponibile, @TotaleIVA, @TotaleIvato, @NettoAPagare, " &
                         "@Peso, @NoteGeneriche, @DataTrasporto, @OraTrasporto, @IDModPagamento, " &
                         "@IDUtente, @IDAgente, @IDSpesaDoc, @DescrizioneSpesa, @AliqIVASpesa, @PrezzoSpesa, " &
                         "@NotePieDiPagina, @TotaleCosto, @TotaleRicavo, @percRitAcconto, @percSuImponRitAcc, @RitAcconto, " &
                         "@Contante, @Resto, @TotaleSaldato, @TotaleSaldoResiduo, @Esportato, @Acconto, @Pagato, @DescrizioneDoc, " &
                         "@StatoDocumento, @IDDocGenerato, @IDTipoDocGenerato, @NumFattFornitore, @DataFattFornitore, " &
                         "@NumDDT, @DataDDT, @IDCassa, @Ora, @ScontrinoEmesso, @IDcategoriaCliente, @IvaSospesa, @IvaPerCassa, " &
                         "@IDCentroDiCosto, @RifOrdine, @StatoLavoro, @ResponsabileTecnico, @DifettoRiscontrato, @InterventoEseguito, " &
                         "@DataConsegna, @IDVeicoloCliente, @Marca, @ModelloAutomezzo, @Targa, @KmPercorsi, @Telaio, @IDBanca, " &
                         "@OraConsegna, @DataIngresso, @StatoInvioSuWeb, @TipoOperazione, @TotaleVenduto, @PercRicavo, @DocConPrzIvati, " &
                         "@StatoSchedaIntervento, @DescrizioneLavori, @Segnalazioni, @ListaDanni, @SpesaPreventivo, " &
                         "@Libero1, @Libero2, @Libero3)"


        ' The Using block closes the connection even if binding or execution raises.
        Using connSQL As New SqlConnection(strConnServer)

            Dim sqlCmd As New SqlCommand(strSql, connSQL)

            ' TipoOperazione "INS" marks the row as an insertion. SQL_ModificaDoc writes "MOD"
            ' into the same column.
            sqlCmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            sqlCmd.Parameters.AddWithValue("@TipoOperazione", "INS")
            ' A parameter whose value is Nothing is treated by SqlClient as not supplied. The
            ' string arguments guarded like this one may be Nothing, while the unguarded ones must
            ' arrive as strings, possibly empty.
            If strOraConsegna Is Nothing Then sqlCmd.Parameters.AddWithValue("@OraConsegna", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@OraConsegna", strOraConsegna)
            If strDataIngresso Is Nothing Then sqlCmd.Parameters.AddWithValue("@DataIngresso", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@DataIngresso", strDataIngresso)
            sqlCmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            sqlCmd.Parameters.AddWithValue("@TipoDocumento", intIDTipoDoc)
            sqlCmd.Parameters.AddWithValue("@IDcategoriaCliente", intIDCategoriaCliente)
            If strCodDoc Is Nothing Then sqlCmd.Parameters.AddWithValue("@CodDocumento", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@CodDocumento", strCodDoc)
            sqlCmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            sqlCmd.Parameters.AddWithValue("@TipoContatto", intIDTipoContatto)
            sqlCmd.Parameters.AddWithValue("@IDTipologiaNominativo", intIDTipologiaNominativo)
            sqlCmd.Parameters.AddWithValue("@RagSociale_Nominativo", strRagSocNominativo)
            If strIndirizzo Is Nothing Then sqlCmd.Parameters.AddWithValue("@Indirizzo", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
            sqlCmd.Parameters.AddWithValue("@Città", strCittà)
            sqlCmd.Parameters.AddWithValue("@Provincia", strProvincia)
            sqlCmd.Parameters.AddWithValue("@Cap", strCap)
            sqlCmd.Parameters.AddWithValue("@Nazione", strNazione)
            sqlCmd.Parameters.AddWithValue("@Piva", strPiva)
            sqlCmd.Parameters.AddWithValue("@CodiceFiscale", strCOdFiscale)
            sqlCmd.Parameters.AddWithValue("@Denominazione_D2", strDenominazione_D2)
            sqlCmd.Parameters.AddWithValue("@Indirizzo_D2", strIndirizzo_D2)
            sqlCmd.Parameters.AddWithValue("@Città_D2", strCittà_D2)
            sqlCmd.Parameters.AddWithValue("@Provincia_D2", strProvincia_D2)
            sqlCmd.Parameters.AddWithValue("@Cap_D2", strCap_D2)
            sqlCmd.Parameters.AddWithValue("@Nazione_D2", strNazione_D2)
            sqlCmd.Parameters.AddWithValue("@IDDestinazione", intIDDestinazione)
            sqlCmd.Parameters.AddWithValue("@NumeroDocumento", intNumDoc)
            If strNumFattSec Is Nothing Then sqlCmd.Parameters.AddWithValue("@NumSec", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@NumSec", strNumFattSec)
            sqlCmd.Parameters.AddWithValue("@Numerazione", strNumerazione)
            sqlCmd.Parameters.AddWithValue("@AnnoDocumento", intIDannoDoc)
            sqlCmd.Parameters.AddWithValue("@DataDocumento", _DataDocVal)
            sqlCmd.Parameters.AddWithValue("@ModalitàPagamento", strMOdPagamento)
            sqlCmd.Parameters.AddWithValue("@SpedizioneMezzo", strSpedizioneMezzo)
            sqlCmd.Parameters.AddWithValue("@CausaleTrasporto", strCausaleTrasporto)
            sqlCmd.Parameters.AddWithValue("@Porto", strPorto)
            sqlCmd.Parameters.AddWithValue("@Vettore", strVettore)
            sqlCmd.Parameters.AddWithValue("@ColliAspetto", strColliAspetto)
            sqlCmd.Parameters.AddWithValue("@ColliNum", strColliNum)
            sqlCmd.Parameters.AddWithValue("@Sconto", valScontoTot)
            sqlCmd.Parameters.AddWithValue("@TotaleImponibile", valTotImponibile)
            sqlCmd.Parameters.AddWithValue("@TotaleIVA", valtotIva)
            sqlCmd.Parameters.AddWithValue("@TotaleIvato", valTotIvato)
            sqlCmd.Parameters.AddWithValue("@NettoAPagare", valNettoAPagare)
            sqlCmd.Parameters.AddWithValue("@Peso", strPeso)
            sqlCmd.Parameters.AddWithValue("@NoteGeneriche", strNoteGeneriche)
            sqlCmd.Parameters.AddWithValue("@DataTrasporto", _DataInizioTrasportoVal)
            sqlCmd.Parameters.AddWithValue("@OraTrasporto", SafeText(strOraTrasporto))
            sqlCmd.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
            ' The stored user is always the session's intIDUtenteConnesso.
            sqlCmd.Parameters.AddWithValue("@IDUtente", intIDUtenteConnesso)
            sqlCmd.Parameters.AddWithValue("@IDAgente", intIDAgente)
            sqlCmd.Parameters.AddWithValue("@IDSpesaDoc", intIDSpesaDoc)
            sqlCmd.Parameters.AddWithValue("@DescrizioneSpesa", strDescrizioneSpesa)
            sqlCmd.Parameters.AddWithValue("@AliqIVASpesa", valAliqIVASpese)
            sqlCmd.Parameters.AddWithValue("@PrezzoSpesa", valPrezzoSpesa)
            sqlCmd.Parameters.AddWithValue("@NotePieDiPagina", SafeText(strNotePièDiPagina))
            sqlCmd.Parameters.AddWithValue("@TotaleCosto", valTotCosto)
            sqlCmd.Parameters.AddWithValue("@TotaleRicavo", valTotRicavo)
            sqlCmd.Parameters.AddWithValue("@PercRicavo", valPercRicavo)
            sqlCmd.Parameters.AddWithValue("@TotaleVenduto", valTotaleVenduto)
            sqlCmd.Parameters.AddWithValue("@percRitAcconto", valPercRitAcconto)
            sqlCmd.Parameters.AddWithValue("@percSuImponRitAcc", valPercRitAccSuImpon)
            sqlCmd.Parameters.AddWithValue("@RitAcconto", valRitAcconto)
            sqlCmd.Parameters.AddWithValue("@Contante", valContante)
            sqlCmd.Parameters.AddWithValue("@Resto", valresto)
            sqlCmd.Parameters.AddWithValue("@TotaleSaldato", valtotSaldato)
            sqlCmd.Parameters.AddWithValue("@TotaleSaldoResiduo", valTotSaldoResiduo)
            sqlCmd.Parameters.AddWithValue("@Esportato", bitEsportato)
            sqlCmd.Parameters.AddWithValue("@Acconto", valAcconto)
            sqlCmd.Parameters.AddWithValue("@Pagato", bitPagato)
            ' ToString is called on the argument itself, so strLibero1, strLibero2 and strLibero3
            ' must not be Nothing. Otherwise a NullReferenceException is raised before the insert
            ' runs.
            sqlCmd.Parameters.AddWithValue("@Libero1", strLibero1.ToString)
            sqlCmd.Parameters.AddWithValue("@Libero2", strLibero2.ToString)
            sqlCmd.Parameters.AddWithValue("@Libero3", strLibero3.ToString)

            ' Completes the description according to the type. Types 3, 13 and 10 use the supplier
            ' invoice number and date, and type 11 uses the DDT number and date. Type 15 builds a
            ' "Reg." text, and every other type uses Numerazione and the document date. For
            ' example, a type 2 FIMM with Numerazione 12 for Cliente X becomes "Fattura Immediata
            ' N° 12 (Cliente X)  - del " followed by the date as text.
            If intIDTipoDoc = 3 Or intIDTipoDoc = 13 Or intIDTipoDoc = 10 Then
                strDescrDoc &= " N° " & Trim(strNumFattFornitore) & " (" & Trim(strRagSocNominativo) & ")  del " & _DataFattFornitore
            ElseIf intIDTipoDoc = 11 Then
                strDescrDoc &= " N° " & Trim(strNumDDT) & " (" & Trim(strRagSocNominativo) & ")  del " & _DataDDT
            ElseIf intIDTipoDoc = 15 Then
                ' Registrations without a contact (IDAnagrafica 0) leave the name in brackets out
                ' of the text.
                If intIDAnagrafica = 0 Then
                    strDescrDoc = Apici("Reg." & strDescrDoc & " N° " & strNumerazione & " effettuato il " & _DataDoc)
                Else
                    strDescrDoc = Apici("Reg." & strDescrDoc & " N° " & strNumerazione & " (" & Trim(strRagSocNominativo) & ")  effettuato il " & _DataDoc)
                End If
            Else
                strDescrDoc &= " N° " & strNumerazione & " (" & Trim(strRagSocNominativo) & ")  - del " & _DataDoc
            End If

            sqlCmd.Parameters.AddWithValue("@DescrizioneDoc", strDescrDoc)
            sqlCmd.Parameters.AddWithValue("@StatoDocumento", strSTatoDoc)
            sqlCmd.Parameters.AddWithValue("@IDDocGenerato", intIDDocGen)
            sqlCmd.Parameters.AddWithValue("@IDTipoDocGenerato", intIDtipodocGen)

            sqlCmd.Parameters.AddWithValue("@NumFattFornitore", DbStringOrNull(strNumFattFornitore))
            sqlCmd.Parameters.AddWithValue("@DataFattFornitore", _DataFattFornitoreVal)
            sqlCmd.Parameters.AddWithValue("@NumDDT", DbStringOrNull(strNumDDT))
            sqlCmd.Parameters.AddWithValue("@DataDDT", _DataDDTVal)
            sqlCmd.Parameters.AddWithValue("@IDCassa", strIDCassa)
            sqlCmd.Parameters.AddWithValue("@Ora", SafeText(strOra))
            ' Both branches bind the flag's own value. The stored bit always equals the argument.
            If bitScontrinoEmesso = False Then sqlCmd.Parameters.AddWithValue("@ScontrinoEmesso", False) Else sqlCmd.Parameters.AddWithValue("@ScontrinoEmesso", bitScontrinoEmesso)
            If bitIvaSospesa = False Then sqlCmd.Parameters.AddWithValue("@IvaSospesa", False) Else sqlCmd.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
            If bitIvaPerCassa = False Then sqlCmd.Parameters.AddWithValue("@IvaPerCassa", False) Else sqlCmd.Parameters.AddWithValue("@IvaPerCassa", bitIvaPerCassa)
            sqlCmd.Parameters.AddWithValue("@IDCentroDiCosto", intIDCentroDicosto)
            sqlCmd.Parameters.AddWithValue("@RifOrdine", SafeText(strRifOrdineCliente))
            sqlCmd.Parameters.AddWithValue("@StatoLavoro", strStatoLavoro).ToString
            sqlCmd.Parameters.AddWithValue("@StatoSchedaIntervento", strStatoSchedaIntervento).ToString
            sqlCmd.Parameters.AddWithValue("@ResponsabileTecnico", strResponsabileTecnico).ToString
            sqlCmd.Parameters.AddWithValue("@DifettoRiscontrato", strDifettoRiscontrato).ToString
            sqlCmd.Parameters.AddWithValue("@InterventoEseguito", strInterventoEseguito).ToString
            sqlCmd.Parameters.AddWithValue("@DescrizioneLavori", strDescrizioneLavori).ToString
            sqlCmd.Parameters.AddWithValue("@Segnalazioni", strSegnalazioni).ToString
            sqlCmd.Parameters.AddWithValue("@ListaDanni", strListaDanni).ToString
            sqlCmd.Parameters.AddWithValue("@SpesaPreventivo", strSpesaPreventivo).ToString
            ' The delivery date arrives as text and is parsed with the current culture. Unparsable
            ' or empty text is stored as NULL. A parsed date equal to the DDT date is also stored
            ' as NULL. If _DataDDT has no value, the comparison yields Nothing, the If takes the
            ' Else branch, and the parsed date is stored.
            Dim dt As DateTime
            If DateTime.TryParse(strDataConsegna, dt) Then
                ' The comparison is on full DateTime values, so a matching day with a different
                ' time counts as different.
                If _DataDDT = dt Then
                    sqlCmd.Parameters.AddWithValue("@DataConsegna", DBNull.Value)
                Else
                    sqlCmd.Parameters.Add("@DataConsegna", SqlDbType.DateTime).Value = dt
                End If
            Else
                sqlCmd.Parameters.AddWithValue("@DataConsegna", DBNull.Value)
            End If
            sqlCmd.Parameters.AddWithValue("@IDVeicoloCliente", intIDVeicoloCliente)
            sqlCmd.Parameters.AddWithValue("@Marca", strMarca).ToString
            sqlCmd.Parameters.AddWithValue("@ModelloAutomezzo", strModelloAutomezzo).ToString
            sqlCmd.Parameters.AddWithValue("@Targa", strTarga).ToString
            sqlCmd.Parameters.AddWithValue("@KmPercorsi", strKmPercorsi).ToString
            sqlCmd.Parameters.AddWithValue("@Telaio", strTelaio).ToString
            sqlCmd.Parameters.AddWithValue("@IDBanca", intIDBancaAzienda)
            sqlCmd.Parameters.AddWithValue("@DocConPrzIvati", bitDocConPrzIvati)

            ' Database errors are shown in a message box and not re-raised. Execution then
            ' continues to the log step below, whether or not the row was inserted.
            Try
                connSQL.Open()
                Dim rowsAffected As Integer = sqlCmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connSQL.Close()
            Catch objException As System.Exception
                MessageBox.Show(objException.Message)
            End Try
        End Using

        '-------------------------------------------------------------
        'Registro Log Attività Utente
        '-------------------------------------------------------------

        Dim objlog As New GestLogAttività
        ' Calls coming from the SincronizzazioneDati form are logged as Sincronizzazione_Dati,
        ' with "INS - " before the description. Every other form is logged as Creazione with the
        ' plain description.
        Dim oper As String
        Dim descrInterf As String
        If frmName = "SincronizzazioneDati" Then
            oper = GestLogAttività.Operazione.Sincronizzazione_Dati.ToString
            descrInterf = "INS - " & strDescrDoc
        Else
            oper = GestLogAttività.Operazione.Creazione.ToString
            descrInterf = strDescrDoc
        End If

        With objlog
            .IDUtente = intIDUtenteConnesso
            .Cassa = strIDCassa
            .FormInteressata = descrInterf
            .Data = Date.Now
            ' The INSERT does not return the new identity. The logged document ID is read back
            ' with SQL_UltimoIDDocRegistrato for this type and cash desk, which is why the log
            ' must come after the insert.
            .IDDocumento = SQL_UltimoIDDocRegistrato(intIDTipoDoc, strIDCassa)
            .IDTipoDoc = intIDTipoDoc
            .OperazioneEseguita = oper
            .RegistraLog()
        End With
    End Sub

    ''' <summary>
    ''' Rewrites an existing header row, found by IDDocumento, with the same field set as
    ''' SQL_RegistraNuovoDoc, and then logs a VisualizzaModifica (or Synchronisation) entry. The
    ''' description is rebuilt by the same rules, but from the date strings produced by
    ''' DataPerDescrizione.
    ''' </summary>
    Sub SQL_ModificaDoc(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal strCodDoc As String, ByVal intIDAnagrafica As Integer, ByVal intIDTipoContatto As Integer, ByVal intIDTipologiaNominativo As Integer, ByVal strRagSocNominativo As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strCap As String, ByVal strNazione As String, ByVal strPiva As String, ByVal strCOdFiscale As String, ByVal strDenominazione_D2 As String, ByVal strIndirizzo_D2 As String, ByVal strCittà_D2 As String, ByVal strProvincia_D2 As String, ByVal strCap_D2 As String, ByVal strNazione_D2 As String, ByVal intIDDestinazione As Integer, ByVal intNumDoc As Integer, ByVal strNumFattSec As String, ByVal strNumerazione As String, ByVal intIDannoDoc As Integer, ByVal _DataDoc As Date, ByVal strMOdPagamento As String, ByVal strSpedizioneMezzo As String, ByVal strCausaleTrasporto As String, ByVal strPorto As String, ByVal strVettore As String, ByVal strColliAspetto As String, ByVal strColliNum As String, ByVal valScontoTot As Single, ByVal valTotImponibile As Decimal, ByVal valtotIva As Decimal, ByVal valTotIvato As Decimal, ByVal valNettoAPagare As Decimal, ByVal strPeso As String, ByVal strNoteGeneriche As String, ByVal _DataInizioTrasporto As Date?, ByVal strOraTrasporto As String, ByVal intIDModPagamento As Integer, ByVal intIDUtente As Integer, ByVal intIDAgente As Integer, ByVal strDescrizioneSpesa As String, ByVal valAliqIVASpese As Decimal, ByVal valPrezzoSpesa As Decimal, ByVal strNotePièDiPagina As String, ByVal valTotCosto As Decimal, ByVal valTotRicavo As Decimal, ByVal valPercRitAcconto As Single, ByVal valPercRitAccSuImpon As Single, ByVal valRitAcconto As Single, ByVal valContante As Single, ByVal valresto As Single, ByVal valtotSaldato As Decimal, ByVal valTotSaldoResiduo As Decimal, ByVal valAcconto As Decimal, ByVal bitPagato As Boolean, ByVal strNumFattFornitore As String, ByVal _DataFattFornitore As Date?, ByVal strNumDDT As String, ByVal _DataDDT As Date?, ByVal strIDCassa As String, ByVal strOra As String, ByVal bitScontrinoEmesso As Boolean, ByVal intIDCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitIvaPerCassa As Boolean, ByVal intIDCentroDicosto As Integer, ByVal strRifOrdineCliente As String, ByVal strStatoLavoro As String, ByVal strResponsabileTecnico As String, ByVal strDifettoRiscontrato As String, ByVal strInterventoEseguito As String, ByVal strDataConsegna As String, ByVal intIDVeicoloCliente As Integer, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTarga As String, ByVal strKmPercorsi As String, ByVal strTelaio As String, ByVal intIDBancaAzienda As Integer, ByVal strOraConsegna As String, ByVal strDataIngresso As String, ByVal bitStatoInvioSuWeb As Boolean, ByVal valTotaleVenduto As Decimal, ByVal valPercRicavo As Decimal, ByVal bitDocConPrzIvati As Boolean, ByVal strStatoSchedaIntervento As String, ByVal strDescrizioneLavori As String, ByVal strSegnalazioni As String, ByVal strListaDanni As String, ByVal strSpesaPreventivo As String, ByVal strLibero1 As String, ByVal strLibero2 As String, ByVal strLibero3 As String, ByVal intIDSpesaDoc As Integer, ByVal frmName As String)

        Dim bitEsportato As Boolean = False
        Dim strDescrDoc As String

        'Mi ricavo la data locale
        Dim _DataDocVal As Object = _DataDoc.Date
        Dim _DataInizioTrasportoVal As Object = DbDateValue(_DataInizioTrasporto)
        Dim _DataFattFornitoreVal As Object = DbDateValue(_DataFattFornitore)
        Dim _DataDDTVal As Object = DbDateValue(_DataDDT)
        If _DataDocVal Is DBNull.Value Then
            Throw New Exception("Data documento non valida.")
        End If

        'Mi ricavo la stringa dell'entità della data
        Dim StrDataDoc As String = DataPerDescrizione(_DataDoc)
        Dim strDataFattFornitore As String = DataPerDescrizione(_DataFattFornitore)
        Dim strDataDDT As String = DataPerDescrizione(_DataDDT)

        ' Same type rules as the insert. FIMM and FPRO clear DataTrasporto, FACC keeps it, and a
        ' type 2 with another code leaves the base label empty.
        Select Case intIDTipoDoc
            Case 1, 14 '1=DDT ; 14=DDT Vendita
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
            Case 2
                If strCodDoc = "FIMM" Then
                    strDescrDoc = "Fattura Immediata"
                    _DataInizioTrasportoVal = DBNull.Value
                ElseIf strCodDoc = "FACC" Then
                    strDescrDoc = "Fattura Accompagnatoria"
                ElseIf strCodDoc = "FPRO" Then
                    strDescrDoc = "Fattura Proforma"
                    _DataInizioTrasportoVal = DBNull.Value
                End If
            Case 4, 5, 6, 7, 8, 12
                _DataInizioTrasporto = Nothing
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
            Case Else
                strDescrDoc = DSFiltraDescrDocumento(intIDTipoDoc)
                _DataInizioTrasporto = Nothing
        End Select

        ' Unlike the insert, the dates in the description come from DataPerDescrizione's formatted
        ' strings rather than from the raw Date values.
        If intIDTipoDoc = 3 Or intIDTipoDoc = 13 Or intIDTipoDoc = 10 Then
            strDescrDoc &= " N° " & Trim(strNumFattFornitore) & " (" & Trim(strRagSocNominativo) & ")  del " & strDataFattFornitore
        ElseIf intIDTipoDoc = 11 Then
            strDescrDoc &= " N° " & Trim(strNumDDT) & " (" & Trim(strRagSocNominativo) & ")  del " & strDataDDT
        ElseIf intIDTipoDoc = 15 Then
            If intIDAnagrafica = 0 Then
                strDescrDoc = Apici("Reg." & strDescrDoc & " N° " & strNumerazione & " effettuato il " & StrDataDoc)
            Else
                strDescrDoc = Apici("Reg." & strDescrDoc & " N° " & strNumerazione & " (" & Trim(strRagSocNominativo) & ")  effettuato il " & StrDataDoc)
            End If
        Else
            strDescrDoc &= " N° " & strNumerazione & " (" & Trim(strRagSocNominativo) & ")  - del " & StrDataDoc
        End If

        Dim strSql As String
        ' The SET list leaves out StatoDocumento, IDDocGenerato and IDTipoDocGenerato. Editing a
        ' document therefore keeps the inclusion links written by
        ' SQL_ReimpostaStatoEmissioneFattura and
        ' RipristinaRiferimentiINDocINclusoDopoEliminazione.
        strSql = "UPDATE TabDocumenti SET [IDAzienda] = @IDAzienda ,[TipoDocumento] = @TipoDocumento ,[CodDocumento] = @CodDocumento ,[IDAnagrafica] = @IDAnagrafica ,[TipoContatto] = @TipoContatto ,[IDTipologiaNominativo] = @IDTipologiaNominativo ,[RagSociale_Nominativo] = @RagSociale_Nominativo ,[Indirizzo] = @Indirizzo ,[Città] = @Città ,[Provincia] = @Provincia ,[Cap] = @Cap ,[Nazione] = @Nazione ,[Piva] = @Piva ,[CodiceFiscale] = @CodiceFiscale ,[Denominazione_D2] = @Denominazione_D2 ,[Indirizzo_D2] = @Indirizzo_D2 ,[Città_D2] = @Città_D2 ,[Provincia_D2] = @Provincia_D2 ,[Cap_D2] = @Cap_D2 ,[Nazione_D2] = @Nazione_D2 ,[IDDestinazione] = @IDDestinazione ,[NumeroDocumento] = @NumeroDocumento ,[NumSec] = @NumSec ,[Numerazione] = @Numerazione ,[AnnoDocumento] = @AnnoDocumento ,[DataDocumento] = @DataDocumento ,[ModalitàPagamento] = @ModalitàPagamento  ,[SpedizioneMezzo] = @SpedizioneMezzo ,[CausaleTrasporto] = @CausaleTrasporto ,[Porto] = @Porto ,[Vettore] = @Vettore ,[ColliAspetto] = @ColliAspetto ,[ColliNum] = @ColliNum ,[Sconto] = @Sconto ,[TotaleImponibile] = @TotaleImponibile ,[TotaleIVA] = @TotaleIVA ,[TotaleIvato] = @TotaleIvato ,[NettoAPagare] =@NettoAPagare ,[Peso] = @Peso ,[NoteGeneriche] = @NoteGeneriche ,[DataTrasporto] = @DataTrasporto ,[OraTrasporto] = @OraTrasporto ,[IDModPagamento] = @IDModPagamento ,[IDUtente] = @IDUtente ,[IDAgente] = @IDAgente ,[IDSpesaDoc] = @IDSpesaDoc ,[DescrizioneSpesa] = @DescrizioneSpesa ,[AliqIVASpesa] = @AliqIVASpesa ,[PrezzoSpesa] = @PrezzoSpesa ,[NotePieDiPagina] = @NotePieDiPagina ,[TotaleCosto] = @TotaleCosto ,[TotaleRicavo] = @TotaleRicavo ,[PercRicavo] = @PercRicavo ,[TotaleVenduto] = @TotaleVenduto ,[percRitAcconto] = @percRitAcconto ,[percSuImponRitAcc] = @percSuImponRitAcc ,[RitAcconto] = @RitAcconto ,[Contante] = @Contante ,[Resto] = @Resto ,[TotaleSaldato] = @TotaleSaldato ,[TotaleSaldoResiduo] = @TotaleSaldoResiduo ,[Esportato] = @Esportato ,[Acconto] = @Acconto ,[Pagato] = @Pagato ,[DescrizioneDoc] = @DescrizioneDoc ,[NumFattFornitore] = @NumFattFornitore ,[DataFattFornitore] = @DataFattFornitore ,[NumDDT] = @NumDDT ,[DataDDT] = @DataDDT ,[RifOrdine] = @RifOrdine ,[IDCassa] = @IDCassa ,[Ora] = @Ora ,[ScontrinoEmesso] = @ScontrinoEmesso ,[IDcategoriaCliente] = @IDcategoriaCliente ,[IvaSospesa] = @IvaSospesa ,[IvaPerCassa] = @IvaPerCassa ,[IDCentroDiCosto] = @IDCentroDiCosto ,[StatoLavoro] = @StatoLavoro ,[ResponsabileTecnico] = @ResponsabileTecnico ,[DifettoRiscontrato] = @DifettoRiscontrato ,[InterventoEseguito] = @InterventoEseguito ,[DataConsegna] = @DataConsegna ,[IDVeicoloCliente] = @IDVeicoloCliente ,[Marca] = @Marca ,[ModelloAutomezzo] = @ModelloAutomezzo ,[Targa] = @Targa ,[KmPercorsi] = @KmPercorsi ,[Telaio] = @Telaio ,[IDBanca] = @IDBanca ,[OraConsegna] = @OraConsegna ,[DataIngresso] = @DataIngresso ,[StatoInvioSuWeb] = @StatoInvioSuWeb ,[TipoOperazione] = @TipoOperazione ,[DocConPrzIvati] = @DocConPrzIvati ,[StatoSchedaIntervento] = @StatoSchedaIntervento ,[DescrizioneLavori] = @DescrizioneLavori ,[Segnalazioni] = @Segnalazioni ,[ListaDanni] = @ListaDanni ,[SpesaPreventivo] = @SpesaPreventivo ,[Libero1] = @Libero1 ,[Libero2] = @Libero2 ,[Libero3] = @Libero3 WHERE IDDocumento = @IDDocumento"

        Using connSQL As New SqlConnection(strConnServer)

            Dim sqlCmd As New SqlCommand(strSql, connSQL)

            ' @IDDocumento feeds only the WHERE clause. If no row has that ID, the update changes
            ' nothing and raises no error.
            sqlCmd.Parameters.AddWithValue("@IDDocumento", intIDDoc)
            sqlCmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' TipoOperazione becomes "MOD" on every edit, replacing the "INS" written at creation.
            sqlCmd.Parameters.AddWithValue("@TipoOperazione", "MOD")
            If strOraConsegna Is Nothing Then sqlCmd.Parameters.AddWithValue("@OraConsegna", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@OraConsegna", strOraConsegna)
            If strDataIngresso Is Nothing Then sqlCmd.Parameters.AddWithValue("@DataIngresso", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@DataIngresso", strDataIngresso)
            sqlCmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            sqlCmd.Parameters.AddWithValue("@TipoDocumento", intIDTipoDoc)
            sqlCmd.Parameters.AddWithValue("@IDcategoriaCliente", intIDCategoriaCliente)
            If strCodDoc Is Nothing Then sqlCmd.Parameters.AddWithValue("@CodDocumento", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@CodDocumento", strCodDoc)
            sqlCmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            sqlCmd.Parameters.AddWithValue("@TipoContatto", intIDTipoContatto)
            sqlCmd.Parameters.AddWithValue("@IDTipologiaNominativo", intIDTipologiaNominativo)
            sqlCmd.Parameters.AddWithValue("@RagSociale_Nominativo", strRagSocNominativo)
            sqlCmd.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
            sqlCmd.Parameters.AddWithValue("@Città", strCittà)
            sqlCmd.Parameters.AddWithValue("@Provincia", strProvincia)
            sqlCmd.Parameters.AddWithValue("@Cap", strCap)
            sqlCmd.Parameters.AddWithValue("@Nazione", strNazione)
            sqlCmd.Parameters.AddWithValue("@Piva", strPiva)
            sqlCmd.Parameters.AddWithValue("@CodiceFiscale", strCOdFiscale)
            sqlCmd.Parameters.AddWithValue("@Denominazione_D2", strDenominazione_D2)
            sqlCmd.Parameters.AddWithValue("@Indirizzo_D2", strIndirizzo_D2)
            sqlCmd.Parameters.AddWithValue("@Città_D2", strCittà_D2)
            sqlCmd.Parameters.AddWithValue("@Provincia_D2", strProvincia_D2)
            sqlCmd.Parameters.AddWithValue("@Cap_D2", strCap_D2)
            sqlCmd.Parameters.AddWithValue("@Nazione_D2", strNazione_D2)
            sqlCmd.Parameters.AddWithValue("@IDDestinazione", intIDDestinazione)
            sqlCmd.Parameters.AddWithValue("@NumeroDocumento", intNumDoc)
            If strNumFattSec Is Nothing Then sqlCmd.Parameters.AddWithValue("@NumSec", System.DBNull.Value) Else sqlCmd.Parameters.AddWithValue("@NumSec", strNumFattSec)
            sqlCmd.Parameters.AddWithValue("@Numerazione", strNumerazione)
            sqlCmd.Parameters.AddWithValue("@AnnoDocumento", intIDannoDoc)
            sqlCmd.Parameters.AddWithValue("@DataDocumento", _DataDocVal)
            sqlCmd.Parameters.AddWithValue("@ModalitàPagamento", strMOdPagamento)
            sqlCmd.Parameters.AddWithValue("@SpedizioneMezzo", strSpedizioneMezzo)
            sqlCmd.Parameters.AddWithValue("@CausaleTrasporto", strCausaleTrasporto)
            sqlCmd.Parameters.AddWithValue("@Porto", strPorto)
            sqlCmd.Parameters.AddWithValue("@Vettore", strVettore)
            sqlCmd.Parameters.AddWithValue("@ColliAspetto", strColliAspetto)
            sqlCmd.Parameters.AddWithValue("@ColliNum", strColliNum)
            sqlCmd.Parameters.AddWithValue("@Sconto", valScontoTot)
            sqlCmd.Parameters.AddWithValue("@TotaleImponibile", valTotImponibile)
            sqlCmd.Parameters.AddWithValue("@TotaleIVA", valtotIva)
            sqlCmd.Parameters.AddWithValue("@TotaleIvato", valTotIvato)
            sqlCmd.Parameters.AddWithValue("@NettoAPagare", valNettoAPagare)
            sqlCmd.Parameters.AddWithValue("@Peso", strPeso)
            sqlCmd.Parameters.AddWithValue("@NoteGeneriche", strNoteGeneriche)
            sqlCmd.Parameters.AddWithValue("@DataTrasporto", _DataInizioTrasportoVal)
            sqlCmd.Parameters.AddWithValue("@OraTrasporto", SafeText(strOraTrasporto))
            sqlCmd.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
            sqlCmd.Parameters.AddWithValue("@IDUtente", intIDUtenteConnesso)
            sqlCmd.Parameters.AddWithValue("@IDAgente", intIDAgente)
            sqlCmd.Parameters.AddWithValue("@IDSpesaDoc", intIDSpesaDoc)
            sqlCmd.Parameters.AddWithValue("@DescrizioneSpesa", strDescrizioneSpesa)
            sqlCmd.Parameters.AddWithValue("@AliqIVASpesa", valAliqIVASpese)
            sqlCmd.Parameters.AddWithValue("@PrezzoSpesa", valPrezzoSpesa)
            sqlCmd.Parameters.AddWithValue("@NotePieDiPagina", strNotePièDiPagina)
            sqlCmd.Parameters.AddWithValue("@TotaleCosto", valTotCosto)
            sqlCmd.Parameters.AddWithValue("@TotaleRicavo", valTotRicavo)
            sqlCmd.Parameters.AddWithValue("@PercRicavo", valPercRicavo)
            sqlCmd.Parameters.AddWithValue("@TotaleVenduto", valTotaleVenduto)
            sqlCmd.Parameters.AddWithValue("@percRitAcconto", valPercRitAcconto)
            sqlCmd.Parameters.AddWithValue("@percSuImponRitAcc", valPercRitAccSuImpon)
            sqlCmd.Parameters.AddWithValue("@RitAcconto", valRitAcconto)
            sqlCmd.Parameters.AddWithValue("@Contante", valContante)
            sqlCmd.Parameters.AddWithValue("@Resto", valresto)
            sqlCmd.Parameters.AddWithValue("@TotaleSaldato", valtotSaldato)
            sqlCmd.Parameters.AddWithValue("@TotaleSaldoResiduo", valTotSaldoResiduo)
            sqlCmd.Parameters.AddWithValue("@Esportato", bitEsportato)
            sqlCmd.Parameters.AddWithValue("@Acconto", valAcconto)
            sqlCmd.Parameters.AddWithValue("@Pagato", bitPagato)
            sqlCmd.Parameters.AddWithValue("@DescrizioneDoc", strDescrDoc)

            sqlCmd.Parameters.AddWithValue("@NumFattFornitore", DbStringOrNull(strNumFattFornitore))
            sqlCmd.Parameters.AddWithValue("@DataFattFornitore", _DataFattFornitoreVal)
            sqlCmd.Parameters.AddWithValue("@NumDDT", DbStringOrNull(strNumDDT))
            sqlCmd.Parameters.AddWithValue("@DataDDT", _DataDDTVal)
            sqlCmd.Parameters.AddWithValue("@IDCassa", strIDCassa)
            sqlCmd.Parameters.AddWithValue("@Ora", SafeText(strOra))
            If bitScontrinoEmesso = False Then sqlCmd.Parameters.AddWithValue("@ScontrinoEmesso", False) Else sqlCmd.Parameters.AddWithValue("@ScontrinoEmesso", bitScontrinoEmesso)
            If bitIvaSospesa = False Then sqlCmd.Parameters.AddWithValue("@IvaSospesa", False) Else sqlCmd.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
            If bitIvaPerCassa = False Then sqlCmd.Parameters.AddWithValue("@IvaPerCassa", False) Else sqlCmd.Parameters.AddWithValue("@IvaPerCassa", bitIvaPerCassa)
            sqlCmd.Parameters.AddWithValue("@IDCentroDiCosto", intIDCentroDicosto)
            sqlCmd.Parameters.AddWithValue("@RifOrdine", strRifOrdineCliente).ToString
            sqlCmd.Parameters.AddWithValue("@StatoLavoro", strStatoLavoro).ToString
            sqlCmd.Parameters.AddWithValue("@StatoSchedaIntervento", strStatoSchedaIntervento).ToString
            sqlCmd.Parameters.AddWithValue("@ResponsabileTecnico", strResponsabileTecnico).ToString
            sqlCmd.Parameters.AddWithValue("@DifettoRiscontrato", strDifettoRiscontrato).ToString
            sqlCmd.Parameters.AddWithValue("@InterventoEseguito", strInterventoEseguito).ToString
            sqlCmd.Parameters.AddWithValue("@DescrizioneLavori", strDescrizioneLavori).ToString
            sqlCmd.Parameters.AddWithValue("@Segnalazioni", strSegnalazioni).ToString
            sqlCmd.Parameters.AddWithValue("@ListaDanni", strListaDanni).ToString
            sqlCmd.Parameters.AddWithValue("@SpesaPreventivo", strSpesaPreventivo).ToString

            ' Or evaluates both sides, which is harmless here because VB compares a Nothing string
            ' as equal to "". A missing or empty delivery date binds an empty string. Any other
            ' text is bound as entered and converted by SQL Server to the column's type.
            If strDataConsegna Is Nothing Or strDataConsegna = "" Then sqlCmd.Parameters.AddWithValue("@DataConsegna", "") Else sqlCmd.Parameters.AddWithValue("@DataConsegna", strDataConsegna).ToString
            sqlCmd.Parameters.AddWithValue("@IDVeicoloCliente", intIDVeicoloCliente)
            sqlCmd.Parameters.AddWithValue("@Marca", strMarca).ToString
            sqlCmd.Parameters.AddWithValue("@ModelloAutomezzo", strModelloAutomezzo).ToString
            sqlCmd.Parameters.AddWithValue("@Targa", strTarga).ToString
            sqlCmd.Parameters.AddWithValue("@KmPercorsi", strKmPercorsi).ToString
            sqlCmd.Parameters.AddWithValue("@Telaio", strTelaio).ToString
            sqlCmd.Parameters.AddWithValue("@IDBanca", intIDBancaAzienda)
            sqlCmd.Parameters.AddWithValue("@DocConPrzIvati", bitDocConPrzIvati)
            sqlCmd.Parameters.AddWithValue("@Libero1", strLibero1.ToString)
            sqlCmd.Parameters.AddWithValue("@Libero2", strLibero2.ToString)
            sqlCmd.Parameters.AddWithValue("@Libero3", strLibero3.ToString)

            ' There is no Try around this execution. A database error propagates to the caller and
            ' the log step below is never reached.
            connSQL.Open()
            Dim rowsAffected As Integer = sqlCmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connSQL.Close()
        End Using

        '-------------------------------------------------------------
        'Registro Log Attività Utente
        '-------------------------------------------------------------

        Dim objlog As New GestLogAttività
        Dim oper As String
        Dim descrInterf As String
        If frmName = "SincronizzazioneDati" Then
            oper = GestLogAttività.Operazione.Sincronizzazione_Dati.ToString
            descrInterf = "MOD - " & strDescrDoc
        Else
            oper = GestLogAttività.Operazione.VisualizzaModifica.ToString
            descrInterf = strDescrDoc
        End If

        With objlog
            .IDUtente = intIDUtenteConnesso
            .Cassa = strIDCassa
            .FormInteressata = descrInterf
            .Data = Date.Now
            .IDDocumento = SQL_UltimoIDDocRegistrato(intIDTipoDoc, strIDCassa)
            .IDTipoDoc = intIDTipoDoc
            .OperazioneEseguita = oper
            .RegistraLog()
        End With
    End Sub

    ''' <summary>
    ''' Clears the inclusion link from every document that points to the given generated document.
    ''' It resets IDDocGenerato, IDTipoDocGenerato and StatoDocumento. For example, after invoice
    ''' 500 of type 2 is deleted, each source row holding 500 and 2 goes back to 0, 0 and an empty
    ''' status.
    ''' </summary>
    Public Sub SQL_AnnullaRiferimentoDocGenerati(ByVal intIDDocGenerato As Integer, ByVal intIDTipoDocGenerato As Integer)
        Dim strSql As String
        Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
        connSQL.Open()

        Dim StatoScheda As String = ""
        ' The document type returned by this scalar lookup decides whether the reset also sets
        ' StatoSchedaIntervento to 'Da Fatturare'. When that extra clause is added, it applies to
        ' every row the UPDATE matches.
        If cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE IDDocGenerato = '" & intIDDocGenerato & "'", Nothing) = 16 Then
            StatoScheda = ",[StatoSchedaIntervento] = 'Da Fatturare' "
        End If

        ' StatoScheda either is empty or begins with a comma, so it slots into the SET list just
        ' before WHERE.
        strSql = "UPDATE TabDocumenti SET [IDDocGenerato] = 0 ,[IDTipoDocGenerato] = 0 ,[StatoDocumento] = '' " & StatoScheda & "WHERE IDDocGenerato = '" & intIDDocGenerato & "' AND IDTipoDocGenerato = '" & intIDTipoDocGenerato & "'"
        Dim cmd As New SqlCommand(strSql, connSQL)
        cmd.ExecuteNonQuery()
        connSQL.Close()
    End Sub

    'Funzione che ripristina il documento dopo EliminazDoc
    Public Sub SQL_ReimpostaStatoEmissioneFattura(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocumento As String, ByVal intIDDocGenerato As Integer, ByVal intIDTipoDocGenerato As Integer)
        Dim strSQL As String
        Dim connSQL As New SqlConnection(strConnServer)
        connSQL.Open()
        strDescrizioneDocumento = Apici(strDescrizioneDocumento)

        ' In VB, a string compared with = to Nothing is also True when it is empty. An empty
        ' description therefore stores StatoDocumento as NULL, just as Nothing does.
        If strDescrizioneDocumento = Nothing Then
            strSQL = "UPDATE TabDocumenti SET " _
                & "[IDDocGenerato] = '" & intIDDocGenerato & "'," _
                & "[IDTipoDocGenerato] = '" & intIDTipoDocGenerato & "'," _
                & "[StatoDocumento] = NULL " _
                & " WHERE IDDocumento = '" & intIDDocIncluso & "' AND TipoDocumento = '" & intIDTipoDocIncluso & "'"
        Else
            ' For example, the description "Fattura Immediata N° 12 (Cliente X)" produces the
            ' status "Incluso In: Fattura Immediata N° 12 (Cliente X)".
            Dim strSTatoDoc As String = "Incluso In: " & strDescrizioneDocumento

            Dim StatoScheda As String = ""
            ' Only the included document's own type is tested. The generated document's type plays
            ' no part in setting the work-sheet status.
            If intIDTipoDocIncluso = 16 Then
                StatoScheda = ",[StatoSchedaIntervento] = 'Fatturata' "
            End If

            strSQL = "UPDATE TabDocumenti SET [IDDocGenerato] = '" & intIDDocGenerato & "',[IDTipoDocGenerato] = '" & intIDTipoDocGenerato & "',[StatoDocumento] = '" & strSTatoDoc & "'" & StatoScheda & " WHERE IDDocumento = '" & intIDDocIncluso & "' AND TipoDocumento = '" & intIDTipoDocIncluso & "'"
        End If
        Dim cmd As New SqlCommand(strSQL, connSQL)
        cmd.ExecuteNonQuery()
        connSQL.Close()
    End Sub

    ''' <summary>
    ''' Builds the VAT summary of one document. It sums tax and taxable amounts of the detail lines
    ''' per VAT rate and VAT code and leaves out lines with IDCodiceIva 0. For example, two lines at
    ''' rate 22 with taxable amounts 100 and 50 give one row with taxable total 150.
    ''' </summary>
    Public Function SQL_DSSommaAliquotaIVA(ByVal intIDDocumento As Integer) As DataSet
        Dim sbSql As New Text.StringBuilder
        Dim strSql As String
        ' The document filter sits in HAVING on a grouping column, so it selects the same groups a
        ' WHERE would. Rows come out highest rate first, in a DataSet table named
        ' TabDocumenti_Dettaglio.
        strSql = "SELECT TOP (100) PERCENT IDDocumento, AliquotaIVA, SUM(TotaleImposta) AS TotaleImposta, " _
            & "SUM(TotaleImponibile) AS TotaleImponibile, IDCodiceIva FROM  TabDocumenti_Dettaglio " _
            & "GROUP BY IDDocumento, AliquotaIVA, IDCodiceIva " _
            & "HAVING  (IDDocumento = '" & intIDDocumento & "') AND (IDCodiceIva <> 0) ORDER BY AliquotaIVA DESC"
        Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
        Dim dataad As New SqlDataAdapter(strSql, connSQL)
        Dim dataset As New DataSet
        connSQL.Open()
        dataad.Fill(dataset, "TabDocumenti_Dettaglio")
        connSQL.Close()

        Return dataset
    End Function

    ''' <summary>
    ''' Deletes a document and everything hanging off it, in a fixed order. First it removes
    ''' movements, payments, journal and commission rows. It then gives back order quantities and
    ''' cleans type-specific data. Only after that does it read the inclusion link and description,
    ''' delete header and details, restore the included document's status, recompute stock and log.
    ''' Each step commits on its own.
    ''' </summary>
    Sub SQL_ProcEliminazioneDocumento(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        ' The IDs are passed as strings because SQL_EliminaMovimento takes them in that form.
        SQL_EliminaMovimento(CStr(intIDDoc), CStr(intIDTipoDoc), Nothing)
        SQL_EliminaPagamento("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intIDTipoDoc & "'")
        SQL_EliminaInPrimaNotaContabile(intIDDoc, intIDTipoDoc)
        SQL_EliminaRifDocInlencoProvvigioni(intIDDoc, intIDTipoDoc)
        ' This reads the detail lines of the document being deleted. It must run before
        ' SQL_DeleteDettagliDocumento removes them, or no ordered quantity would be given back.
        AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(intIDDoc, intIDTipoDoc)

        ' Types 1 and 2 may own a transport sheet. Type 10 refreshes the last-supplier data of its
        ' articles, again while its detail rows still exist.
        Select Case intIDTipoDoc
            Case 1
                SQL_Delete_InTab_SkTrasporto(intIDDoc)
            Case 2
                SQL_Delete_InTab_SkTrasporto(intIDDoc)
            Case 10
                ' Like the order restore, this reads this document's detail lines, so it has to
                ' precede the detail deletion further down.
                AggiornaTabArticoliUltimoPrzInMovimentazione(intIDDoc, intIDTipoDoc)
        End Select

        '----------------------------------
        'Mi ricavo se è INCLUSA O; IN UN DOC INCLUSO IN ALTRO DOCUMENTO
        '----------------------------------
        Dim oconn As New SqlConnection(DB_connessione.strConnServer)
        Dim ostrSQL As String
        ' Lists the distinct included-document pairs referenced by the lines of the document being
        ' deleted. Grouping with the ID filter in HAVING yields one row per pair.
        ostrSQL = "SELECT  IDDocumento, IDDocIncluso, IDTipoDocIncluso FROM TabDocumenti_Dettaglio " _
            & "GROUP BY IDDocumento, IDDocIncluso, IDTipoDocIncluso HAVING  (IDDocumento = '" & intIDDoc & "')"
        Dim odataAd As New SqlDataAdapter(ostrSQL, oconn)
        Dim objds As New DataSet
        oconn.Open()
        odataAd.Fill(objds, "TabDocumenti_Dettaglio")
        oconn.Close()
        Dim intIDDocGenerato As Integer
        Dim intIDTipoDocGenerato As Integer
        ' Only the pair from the last row read survives the loop. With no rows, both values stay 0
        ' and that is what RipristinaRiferimentiINDocINclusoDopoEliminazione receives.
        For i = 0 To objds.Tables(0).Rows.Count - 1
            intIDDocGenerato = objds.Tables(0).Rows(i).Item("IDDocIncluso")
            intIDTipoDocGenerato = objds.Tables(0).Rows(i).Item("IDTipoDocIncluso")
        Next
        Dim StrDescDoc As String
        Dim strSqlDescDoc As String
        ' The description is read now because the header row is deleted next and the log needs
        ' this text afterwards.
        strSqlDescDoc = String.Format("SELECT DescrizioneDoc FROM TabDocumenti WHERE IDDocumento = '{0}'", intIDDoc)
        StrDescDoc = cl.sqlScalar_str(strSqlDescDoc)

        ' The header goes before the detail rows. SQL_DeleteDocumento also releases the numbering
        ' in web mode.
        SQL_DeleteDocumento(intIDDoc)
        SQL_DeleteDettagliDocumento(intIDDoc, intIDTipoDoc)
        ' The electronic-invoice list and its included-document rows for this ID are removed as
        ' well. Otherwise they would remain with no header.
        cl._sql_comando("DELETE FROM TabElencoFatturePA WHERE IDDocumento = '" & intIDDoc & "'")
        cl._sql_comando("DELETE FROM TabDocInclusiFatturePA WHERE IDDocumento = '" & intIDDoc & "'")
        'Ripristino i riferimenti nel Doc Incluso
        RipristinaRiferimentiINDocINclusoDopoEliminazione(intIDDocGenerato, intIDTipoDocGenerato, intIDDoc, intIDTipoDoc)
        ' Stock levels and average cost are recomputed only after all movement and detail rows of
        ' the document are gone.
        SQL_AggiornaGiacenzaECostoMedio()
        '-------------------------------------------------------------
        'Registro Log Attività Utente
        '-------------------------------------------------------------
        Dim IDCassa As String = _IdentificativoCASSA()

        ' The log keeps the ID of the deleted document and the description read before deletion,
        ' with the cash desk returned by _IdentificativoCASSA.
        Dim objlog As New GestLogAttività
        With objlog
            .IDUtente = intIDUtenteConnesso
            .Cassa = IDCassa
            .FormInteressata = StrDescDoc
            .Data = Date.Now
            .IDDocumento = intIDDoc
            .IDTipoDoc = intIDTipoDoc
            .OperazioneEseguita = GestLogAttività.Operazione.Eliminazione.ToString
            .RegistraLog()
        End With
    End Sub

    ''' <summary>
    ''' Called after a generated document is deleted, to re-derive the status of a document it had
    ''' included. Its header and details are already gone, so only surviving documents are seen.
    ''' With no survivors, the links are cleared. With one survivor, its description is copied. With
    ''' several, the status becomes "Incluso In: più Documenti", linked to the highest surviving ID.
    ''' </summary>
    Public Sub RipristinaRiferimentiINDocINclusoDopoEliminazione(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal intIDDocEliminato As Integer, ByVal intTipoDOcEliminato As Integer)

        Dim strSQL As String
        ' Groups the surviving references by type and takes MAX(IDDocumento). ExecuteScalar
        ' returns the first column of the first group, which is used as the most recent
        ' referencing document.
        strSQL = "Select MAX(TabDocumenti_Dettaglio.IDDocumento) As IDDocumento, TabDocumenti_Dettaglio.IDTipoDocumento, TabDocumenti_Dettaglio.IDDocIncluso, " _
            & "TabDocumenti_Dettaglio.IDTipoDocIncluso, MAX(TabDocumenti.DataDocumento) As DataDocumento " _
            & "FROM TabDocumenti_Dettaglio INNER JOIN TabDocumenti On TabDocumenti_Dettaglio.IDDocumento = TabDocumenti.IDDocumento " _
            & "GROUP BY TabDocumenti_Dettaglio.IDTipoDocumento, TabDocumenti_Dettaglio.IDDocIncluso, TabDocumenti_Dettaglio.IDTipoDocIncluso " _
            & "HAVING (TabDocumenti_Dettaglio.IDDocIncluso = '" & intIDDocIncluso & "') AND (TabDocumenti_Dettaglio.IDTipoDocIncluso = '" & intIDTipoDocIncluso & "')"

        Dim intIDDocCorrente As Integer = 0
        Using objconn As New SqlConnection(DB_connessione.strConnServer)
            Dim objcmd As New SqlCommand(strSQL, objconn)
            Try
                objconn.Open()
                ' With no matching group, ExecuteScalar returns Nothing rather than DBNull, and
                ' Convert.ToInt32 then gives 0. The query is executed a second time to obtain the
                ' value.
                If objcmd.ExecuteScalar Is System.DBNull.Value Then
                    intIDDocCorrente = 0
                Else
                    intIDDocCorrente = Convert.ToInt32(objcmd.ExecuteScalar)
                End If
                objconn.Close()
            Catch objException As System.Exception
                MessageBox.Show(objException.Message)
            End Try
        End Using

        Dim objconnection As New SqlConnection(DB_connessione.strConnServer)
        ' Lists each surviving document that references the included one, together with its
        ' description and type. The row count here decides which status is written.
        strSQL = "SELECT TabDocumenti_Dettaglio.IDDocumento, TabDocumenti_Dettaglio.IDTipoDocumento,TabDocumenti_Dettaglio.IDDocIncluso, " _
            & "TabDocumenti_Dettaglio.IDTipoDocIncluso,  TabDocumenti.DataDocumento, TabDocumenti.DescrizioneDoc, TabDocumenti.TipoDocumento " _
            & "FROM TabDocumenti_Dettaglio INNER JOIN TabDocumenti ON TabDocumenti_Dettaglio.IDDocumento =TabDocumenti.IDDocumento " _
            & "GROUP BY TabDocumenti_Dettaglio.IDTipoDocumento, TabDocumenti_Dettaglio.IDDocIncluso, TabDocumenti_Dettaglio.IDTipoDocIncluso, " _
            & "TabDocumenti_Dettaglio.IDDocumento, TabDocumenti.DataDocumento, TabDocumenti.DescrizioneDoc, TabDocumenti.TipoDocumento " _
            & "HAVING (TabDocumenti_Dettaglio.IDDocIncluso = '" & intIDDocIncluso & "') AND (TabDocumenti_Dettaglio.IDTipoDocIncluso = '" & intIDTipoDocIncluso & "')"

        Dim objAd As New SqlDataAdapter(strSQL, objconnection)
        Dim ds As New DataSet
        Dim strNuovaDescrizione As String
        Dim intNuovoTipoDoc As Integer
        objconnection.Open()
        objAd.Fill(ds, "TabDocumenti_Dettaglio")
        objconnection.Close()
        ' Each pass overwrites the previous values, so the last row supplies the type stored in
        ' IDTipoDocGenerato. A row with a NULL description keeps the text taken from an earlier
        ' row.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If Not ds.Tables(0).Rows(i).Item("DescrizioneDoc") Is System.DBNull.Value Then
                strNuovaDescrizione = "Incluso In: " & ds.Tables(0).Rows(i).Item("DescrizioneDoc").ToString
            End If
            intNuovoTipoDoc = ds.Tables(0).Rows(i).Item("TipoDocumento")
        Next

        Dim IDdocPiùRecente As Integer
        Dim strNewStatoDoc As String

        IDdocPiùRecente = intIDDocCorrente
        ' For example, suppose DDT 40 was included in invoices 500 and 510, and 520 was just
        ' deleted. Two rows remain, so the status becomes "Incluso In: più Documenti" and
        ' IDDocGenerato becomes 510. If only 500 remains, the status is "Incluso In: " plus 500's
        ' description.
        Select Case ds.Tables("TabDocumenti_Dettaglio").Rows.Count
            Case 0 'Nel caso in cui non ci siano riferimenti in TabDocumento_Dettaglio rimettiamo i riferimenti a zero 
                ' No surviving reference is left. The links are cleared using the deleted
                ' document's ID and type, which are the values the included document was still
                ' pointing to, and the update below is skipped.
                SQL_AnnullaRiferimentoDocGenerati(intIDDocEliminato, intTipoDOcEliminato)
                Exit Sub

            ' When more than one document still includes it, only the summary text is written and
            ' no single description is copied.
            Case Is > 1
                strNewStatoDoc = "Incluso In: più Documenti"

            Case 1
                strNewStatoDoc = strNuovaDescrizione
        End Select

        objconnection = New SqlConnection(DB_connessione.strConnServer)
        objconnection.Open()
        ' Quotes in the status text are doubled so the description can sit inside the SQL literal.
        strSQL = "UPDATE TabDocumenti SET [IDDocGenerato] = '" & IDdocPiùRecente & "',[IDTipoDocGenerato] = '" & intNuovoTipoDoc & "',[StatoDocumento] = '" & Replace(strNewStatoDoc, "'", "''") & "' WHERE IDDocumento = '" & intIDDocIncluso & "' AND TipoDocumento = '" & intIDTipoDocIncluso & "'"
        Dim cmdAggiorna As New SqlCommand(strSQL, objconnection)
        cmdAggiorna.ExecuteNonQuery()
        objconnection.Close()
    End Sub

    ''' <summary>
    ''' Gives back to orders of type 4 and 5 the quantities that this document's lines had consumed.
    ''' It then reopens those orders (Evaso = NULL) that again have quantity to deliver. It is
    ''' called during deletion, before the detail lines are removed.
    ''' </summary>
    Sub AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim dsDocIncluso As DataSet

        ' Only lines that carry an article and point to an included document can have taken
        ' quantity from an order.
        dsDocIncluso = SQL_DSTabDocumentoDettaglio(" WHERE IDDocumento = '" & intIDDoc & "' AND IDArticolo <> 0 AND IDDocIncluso <> 0", Nothing)

        'ripristino le quanità nei documenti ordini inclusi bevuti dopo l'eliminazione o la Modifica
        Dim intIDDocIncluso As Integer
        Dim intIDArtIColoCurrent As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim valQtaInFattura As Single
        ' Each line is handled on its own. Two lines for the same article from the same order give
        ' back their quantities in two separate updates.
        For i = 0 To dsDocIncluso.Tables(0).Rows.Count - 1
            intIDDocIncluso = dsDocIncluso.Tables(0).Rows(i).Item("IDDocIncluso")
            intIDArtIColoCurrent = dsDocIncluso.Tables(0).Rows(i).Item("IDArticolo")
            valQtaInFattura = dsDocIncluso.Tables(0).Rows(i).Item("Quantità")
            intIDTipoDocIncluso = dsDocIncluso.Tables(0).Rows(i).Item("IDTipoDocIncluso")
            ' Only types 4 and 5 keep delivered and to-deliver quantities. Lines included from
            ' other types are skipped.
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                AggDettagliQtaInDocInclusiPerEliminazione(intIDDocIncluso, intIDArtIColoCurrent, valQtaInFattura)
            End If
        Next

        'ripristino lo stato documento negli ordini inclusi bevuti dopo l'eliminazione o la Modifica
        Dim dsDocVar As DataSet = DSRecupera_DocGenerati(intIDDoc, intIDTipoDoc)
        Dim IDDocIncVar As Integer
        Dim IDTipoDocVar As Integer
        ' DSRecupera_DocGenerati supplies the included documents to re-examine. An order is
        ' reopened only when SQL_SommaQtaDaConsegnare reports a positive remaining quantity.
        ' Orders still fully delivered keep their Evaso value.
        For i = 0 To dsDocVar.Tables(0).Rows.Count - 1
            IDDocIncVar = dsDocVar.Tables(0).Rows(i).Item("IDDocIncluso")
            IDTipoDocVar = dsDocVar.Tables(0).Rows(i).Item("IDTipoDocIncluso")
            If IDTipoDocVar = 4 Or IDTipoDocVar = 5 Then
                ' A result of 0 or less leaves Evaso unchanged.
                If SQL_SommaQtaDaConsegnare(IDDocIncVar) > 0 Then
                    Dim pconn As New SqlConnection(strConnServer)
                    pconn.Open()
                    Dim pstrSQL As String
                    pstrSQL = "UPDATE TabDocumenti SET [Evaso] = NULL WHERE IDDocumento = '" & IDDocIncVar & "'"
                    Dim pcommand As New SqlCommand(pstrSQL, pconn)
                    pcommand.ExecuteNonQuery()
                    pconn.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves a quantity from delivered back to still-to-deliver on the order lines of one article.
    ''' For example, take an order line of 10 with 6 delivered and 4 to deliver. Removing an invoice
    ''' line of 6 gives 0 delivered and 10 to deliver.
    ''' </summary>
    Sub AggDettagliQtaInDocInclusiPerEliminazione(ByVal intIDDocIncluso As Integer, ByVal inIDArt As Integer, ByVal valQtaInFattura As Single)
        Dim valQtaConsegnata As Single
        Dim valQta As Single
        Dim valQtaDaConsegnare As Single
        Dim filtrodettaglio As String
        ' The same filter is used to read the values and to write the update. If the order has no
        ' line for the article, the values stay 0 and the update matches no rows.
        filtrodettaglio = " WHERE IDDocumento = '" & intIDDocIncluso & "' AND IDArticolo = '" & inIDArt & "'"
        Dim ds As DataSet = SQL_DSTabDocumentoDettaglio(filtrodettaglio, Nothing)
        ' If the article appears on several lines of the order, the values of the last one read
        ' are used. The update then writes the same new figures to all of them.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            valQtaConsegnata = ds.Tables(0).Rows(i).Item("QtaConsegnata")
            valQta = ds.Tables(0).Rows(i).Item("Quantità")
            valQtaDaConsegnare = ds.Tables(0).Rows(i).Item("QtaDaConsegnare")
        Next

        Dim ValNewQtaConsegnata As Single
        Dim valNewQtaDaConsegnare As Single

        ' There is no lower bound, so giving back more than was delivered produces a negative
        ' delivered quantity.
        ValNewQtaConsegnata = valQtaConsegnata - valQtaInFattura
        valNewQtaDaConsegnare = valQtaDaConsegnare + valQtaInFattura

        Dim strSQL As String

        ' The filter holds only integers taken from the arguments. The new quantities travel as
        ' parameters.
        strSQL = "UPDATE TabDocumenti_Dettaglio SET [QtaConsegnata] = @QtaConsegnata ,[QtaDaConsegnare] = @QtaDaConsegnare " & filtrodettaglio
        Using connSQL As New SqlConnection(strConnServer)
            Dim sqlCmd As New SqlCommand(strSQL, connSQL)
            sqlCmd.Parameters.AddWithValue("@QtaConsegnata", ValNewQtaConsegnata)
            sqlCmd.Parameters.AddWithValue("@QtaDaConsegnare", valNewQtaDaConsegnare)
            connSQL.Open()
            sqlCmd.ExecuteNonQuery()
            connSQL.Close()
        End Using
    End Sub

    ''' <summary>
    ''' For each article on the document's lines, re-reads its most recent stock movement. It copies
    ''' that movement's supplier into the article and its prices into the builder price list and the
    ''' derived price lists. It runs during deletion of a type 10 document, while its detail rows
    ''' still exist.
    ''' </summary>
    Sub AggiornaTabArticoliUltimoPrzInMovimentazione(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim strSQL As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE " _
                              & "IDDocumento = '" & intIDDoc & "'" _
                              & "ORDER BY IDDocumento"
        Dim conn As New SqlConnection(strConnServer)
        Dim adapter As New SqlDataAdapter(strSQL, conn)
        Dim ds As New DataSet
        conn.Open()
        adapter.Fill(ds, "TabDocumenti_Dettaglio")
        conn.Close()

        Dim IDArt As Integer
        Dim intIDMovArt As Integer
        Dim intIDAnagrafica As Integer
        Dim valPrezzoUnit As Decimal
        Dim valPrezzoUnitIvato As Decimal
        Dim strRagSociale As String

        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' Lines with no article are treated as article 0.
            If ds.Tables(0).Rows(i).Item("IDarticolo") Is System.DBNull.Value Then
                IDArt = 0
            Else
                IDArt = ds.Tables(0).Rows(i).Item("IDarticolo")
            End If

            ' SQL_UltimoIDMovArticoli supplies the latest movement ID for the article. A result of
            ' 0 means there is no movement to copy from, so the line is skipped.
            intIDMovArt = SQL_UltimoIDMovArticoli(IDArt)
            If intIDMovArt = 0 Then Continue For

            ' The lookup is by movement ID, so normally a single row comes back. Each row found
            ' updates the supplier, the builder price and the base-price lists in that order.
            Dim dsMov As DataSet = SQL_DSMovimentazioneArticoli(" AND IDMovArticoli = '" & intIDMovArt & "'", Nothing)
            For w = 0 To dsMov.Tables(0).Rows.Count - 1
                valPrezzoUnit = dsMov.Tables(0).Rows(w).Item("PrezzoUnitario")
                valPrezzoUnitIvato = dsMov.Tables(0).Rows(w).Item("PrzUnitarioIvato")
                strRagSociale = dsMov.Tables(0).Rows(w).Item("RagSociale_DescNominativo")
                intIDAnagrafica = dsMov.Tables(0).Rows(w).Item("IDAnagrafica")
                ' The last supplier is taken from the contact recorded on the movement, not from
                ' the document being deleted.
                SQL_AggiornaUltimoFornitoreInTabArticoli(IDArt, intIDAnagrafica, strRagSociale)

                'Aggiornamento dell'ultimo prezzo Costruttore in Tab_PrezzoListinoPerCostruttori 
                SQL_AggPrezzoListinoCostruttore(IDArt, intIDAnagrafica, valPrezzoUnit, valPrezzoUnitIvato)
                AggiornaListiniDaModificaPrzBase(IDArt, valPrezzoUnit)

            Next
        Next
    End Sub

    ''' <summary>
    ''' Deletes the document's transport-sheet row only after SQL_verEsistIDDocInTAb_SkTrasporto
    ''' reports that one exists. Types 1 and 2 call this during deletion.
    ''' </summary>
    Sub SQL_Delete_InTab_SkTrasporto(ByVal intIDDoc As Integer)
        If SQL_verEsistIDDocInTAb_SkTrasporto(intIDDoc) = True Then
            Dim strSQL As String
            Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
            connSQL.Open()
            strSQL = "DELETE FROM Tab_SkTrasporto  WHERE IDDocumento = '" & intIDDoc & "'"
            Dim cmd As New SqlCommand(strSQL, connSQL)
            cmd.ExecuteNonQuery()
            connSQL.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts transport-sheet rows for the document. The result is True for one or more and False
    ''' for none or on any error.
    ''' </summary>
    Public Function SQL_verEsistIDDocInTAb_SkTrasporto(ByVal intIDDoc As Integer) As Boolean
        Dim sqlString As String = " SELECT COUNT(*) FROM Tab_SkTrasporto WHERE IDDocumento = '" & intIDDoc & "'"
        Dim bitEsito As Boolean
        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
            Dim sqlCmd As New SqlCommand(sqlString, connSQL)
            Try
                connSQL.Open()
                Dim counter As Integer = Convert.ToInt32(sqlCmd.ExecuteScalar())
                If counter = 0 Then
                    bitEsito = False
                Else
                    bitEsito = True
                End If
                Return bitEsito
            Catch ex As System.Exception
                Return Nothing
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads the transport-sheet rows for the document, passing the ID as text. Only the first
    ''' row's StampaSk decides, because both branches leave the loop at once. With no rows, the
    ''' result is False.
    ''' </summary>
    Public Function SQL_VerificaStampaSKTrasportoAbilitata(ByVal intIDDoc As Integer) As Boolean
        Dim dsStampaSK As DataSet = SQL_DSTab_SkTrasporto(CStr(intIDDoc))
        Dim ValStampaSK As Boolean
        ' If StampaSk is DBNull, the If cannot evaluate it as a Boolean and raises.
        For i = 0 To dsStampaSK.Tables(0).Rows.Count - 1
            If dsStampaSK.Tables(0).Rows(i).Item("StampaSk") Then
                ValStampaSK = True
                Exit For
            Else
                ValStampaSK = False
                Exit For
            End If
        Next
        Return ValStampaSK
    End Function

    ''' <summary>
    ''' Reports whether the insert limit of the demo mode has been reached for a document type. With
    ''' verDemoLimitIns off, the answer is always False and the database is not queried.
    ''' </summary>
    Public Function LimiteMaxInserimentoSuperato(ByVal intIDTipoDOc As Integer) As Boolean
        If verDemoLimitIns = False Then
            Return False
        Else
            ' The count covers every company, with no IDAzienda filter.
            Dim sqlString As String = " SELECT COUNT(*) FROM TabDocumenti WHERE TipoDocumento = '" & intIDTipoDOc & "'"
            Dim bitEsito As Boolean
            Using connSQL As New SqlConnection(DB_connessione.strConnServer)
                Dim sqlCmd As New SqlCommand(sqlString, connSQL)
                Try
                    connSQL.Open()
                    Dim counter As Integer = Convert.ToInt32(sqlCmd.ExecuteScalar())
                    ' Reaching the limit exactly already counts as over it. A count equal to
                    ' numMaxInsVersDemo returns True. On error, the Catch returns False.
                    If counter >= numMaxInsVersDemo Then
                        bitEsito = True
                    Else
                        bitEsito = False
                    End If
                    Return bitEsito
                Catch ex As System.Exception
                    Return Nothing
                End Try
            End Using
        End If
    End Function

    ''' <summary>
    ''' Returns the numbering text stored on a document. SQL_RicavaIDDOcDaNumerazione does the
    ''' reverse lookup.
    ''' </summary>
    Public Function SQL_RicavaNumerazioneDaTabDoc(ByVal intIDDoc As Integer) As String
        Dim strSQL As String = "SELECT Numerazione FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
        Return cl.sqlScalar_str(strSQL)
    End Function

    ''' <summary>
    ''' The numbering is trimmed and its quotes doubled before matching. There is no type or company
    ''' filter, so the same numbering used by documents of different types matches more than one
    ''' row.
    ''' </summary>
    Public Function SQL_RicavaIDDOcDaNumerazione(ByVal strNumerazione As String) As Integer
        Dim strSQL As String = "SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '" & Replace(Trim(strNumerazione), "'", "''") & "'"
        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function

    ''' <summary>
    ''' Concatenating a Boolean yields the text True or False. SQL Server converts these strings to
    ''' a bit when assigning ScontrinoEmesso.
    ''' </summary>
    Sub SQL_AggiornaStatoScontrinoEmesso(ByVal intIDDoc As Integer, ByVal bitScontrinoEmesso As Boolean)
        Dim strSQL As String
        Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
        connSQL.Open()
        ' Only the receipt flag is changed. TipoOperazione and the other columns keep their
        ' values.
        strSQL = "UPDATE TabDocumenti SET " _
              & "[ScontrinoEmesso] = '" & bitScontrinoEmesso & "'" _
              & " WHERE IDDocumento = '" & intIDDoc & "'"
        Dim cmd As New SqlCommand(strSQL, connSQL)
        cmd.ExecuteNonQuery()
        connSQL.Close()
    End Sub

    ''' <summary>
    ''' Writes one stock movement per qualifying detail line of a document, with a single
    ''' INSERT…SELECT. Type 12 selects lines flagged Carica and every other type selects lines
    ''' flagged Scarica. Lines without an article or of IDTipologiaArticolo 5 are excluded. Errors
    ''' are shown with the SQL text and swallowed.
    ''' </summary>
    Public Sub procedAggMovimenti_Form_Documenti(ByVal intIDDOc As Integer, ByVal strTipoMovimento As String, ByVal intIDAnagrafica As Integer, ByVal strRagSocCL As String, ByVal strDescrizioneDoc As String, ByVal intIDUtenteCorrente As Integer, ByVal intIDTipoContatto As Integer, ByVal dteDataOperazione As Date, ByVal intTipoDocumento As Integer)
        Dim strSQL As String = ""
        Try
            Dim Movimenta As Boolean = True
            Dim Colonna As String
            ' The flag column is chosen in code from two fixed names, so only these literals are
            ' ever inserted into the statement.
            If intTipoDocumento = 12 Then
                Colonna = "D.Carica"
            Else
                Colonna = "D.Scarica"
            End If

            Dim Caricato, Scaricato As String
            ' "SCARICO" puts the line quantity in Scaricato and 0 in Caricato. Any other value,
            ' including Nothing, does the opposite. For example, a line of 3 pieces with "CARICO"
            ' gives Caricato 3 and Scaricato 0.
            If strTipoMovimento = "SCARICO" Then
                Caricato = "0" : Scaricato = "D.Quantità"
            Else
                Caricato = "D.Quantità" : Scaricato = "0"
            End If

            ' Lot dates earlier than the first day of 1753, the lowest value the datetime type
            ' accepts, are stored as NULL. The same is done for missing values.
            Dim colScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                    "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                    "ELSE D.Scadenza END"
            Dim colProduzioneLotto As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                            "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                            "ELSE D.DataProduzioneLotto END"

            ' The column list and the SELECT list must stay in the same order and count. The
            ' VAT-inclusive price is price + price × rate / 100; for example, 100 at rate 22 gives
            ' 122. Warehouse name and account type come from correlated lookups and become NULL
            ' when no row matches.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo]," &
                     "[Descrizione],[IDAnagrafica],[RagSociale_DescNominativo],[Caricato],[Scaricato]," &
                     "[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento],[percRicarico]," &
                     "[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo]," &
                     "[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato],[EcoContributo]," &
                     "[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto]," &
                     "[TipologiaConto],[TipoMovimento],[SerialeLotto],[Scadenza],[IDTipologiaArticolo]," &
                     "[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento]," &
                     "[NomeFornitoreRiferimento],[DataProduzioneLotto],[PrzAcqScontato],[PrzAcqScontatoIvato]," &
                     "[Reso],[StatoInvioSuWeb],[TipoOperazione],[IDCassa],[TotImponibileRicavo])" _
                 & " SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo," _
                 & " D.Descrizione, @IDAnagrafica, @RagSocCL, " & Caricato & ", " & Scaricato & "," _
                 & " D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico," _
                 & " D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente," _
                 & " D.IDCodiceIva, D.AliquotaIVA, @IDAzienda, @TipoContatto, 0," _
                 & " D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, D.TotaleImponibile + D.TotaleImposta, D.EcoContributo," _
                 & " D.Sconto1, D.Sconto2, D.Sconto3, D.IDRiga," _
                 & " (SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino)," _
                 & " D.IDTipoConto, (SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto)," _
                 & " @TipoMovimento, D.SerialeLotto, " & colScadenza & ", D.IDTipologiaArticolo," _
                 & " D.IDTaglia, D.Taglia, D.IDColore, D.Colore, D.IdFornitoreRiferimento," _
                 & " D.NomeFornitoreRiferimento, " & colProduzioneLotto & ", D.PrezzoAcquisto, D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100)," _
                 & " D.Reso, D.StatoInvioSuWeb, D.TipoOperazione, @IDCassa, D.TotImponibileRicavo" _
                 & " FROM TabDocumenti_Dettaglio D" _
                 & " WHERE D.IDDocumento = @IDDocumento AND " & Colonna & " = @Movimenta" _
                 & " AND D.IDArticolo <> 0 AND D.IDTipologiaArticolo <> 5"

            ' The Using blocks dispose of the command and close the connection even when
            ' ExecuteNonQuery raises. The Catch then reports the error.
            Using conn As New SqlConnection(DB_connessione.strConnServer)
                Using cmdMovimenta As New SqlCommand(strSQL, conn)
                    ' Only the day part of the operation date is stored.
                    cmdMovimenta.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    cmdMovimenta.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    cmdMovimenta.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = If(strRagSocCL Is Nothing, "", strRagSocCL)
                    cmdMovimenta.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = If(strDescrizioneDoc Is Nothing, "", strDescrizioneDoc)
                    cmdMovimenta.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    cmdMovimenta.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = intIDAziendaCorrente
                    cmdMovimenta.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    cmdMovimenta.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = If(strTipoMovimento Is Nothing, "", strTipoMovimento)
                    cmdMovimenta.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = _IdentificativoCASSA()
                    cmdMovimenta.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    ' Movimenta is always True, so only lines whose flag column is set produce a
                    ' movement.
                    cmdMovimenta.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = Movimenta
                    conn.Open()
                    cmdMovimenta.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore in procedAggMovimenti_Form_Documenti:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes stock movements for purchase-side documents. It copies the supplier invoice number
    ''' and date into every movement. Types 10 and 15 read the Carica flag, and types 14 and 21 read
    ''' Scarica. The quantity goes to Caricato or Scaricato according to strTipoMovimento, exactly
    ''' as in procedAggMovimenti_Form_Documenti.
    ''' </summary>
    Sub procedAggMovimenti_FormFattCaricoMag(ByVal intIDDOc As Integer, ByVal strTipoMovimento As String, ByVal intIDAnagrafica As Integer, ByVal strRagSocCL As String, ByVal strDescrizioneDoc As String, ByVal intIDUtenteCorrente As Integer, ByVal intIDTipoContatto As Integer, ByVal dteDataOperazione As Date, ByVal strNumFattFornitore As String, ByVal DataFattFornitore As Date, ByVal intTipoDocumento As Integer)
        Dim strSQL As String = ""
        Try
            Dim Movimenta As Boolean = True
            Dim Colonna As String = ""

            ' OrElse stops at the first match. Any type outside these four stops the routine
            ' before the statement is built.
            If intTipoDocumento = 10 OrElse intTipoDocumento = 15 Then
                Colonna = "D.Carica"
            ElseIf intTipoDocumento = 14 OrElse intTipoDocumento = 21 Then
                Colonna = "D.Scarica"
            Else
                ' This exception is caught by the routine's own Catch. An unhandled type therefore
                ' ends in a message box with an empty SQL text and no movement written.
                Throw New Exception("Tipo documento non gestito per movimentazione: " & intTipoDocumento)
            End If

            Dim Caricato, Scaricato As String
            If strTipoMovimento = "SCARICO" Then
                Caricato = "0" : Scaricato = "D.Quantità"
            Else
                Caricato = "D.Quantità" : Scaricato = "0"
            End If

            Dim colScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                        "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                        "ELSE D.Scadenza END"
            Dim colProduzioneLotto As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                               "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                               "ELSE D.DataProduzioneLotto END"

            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo]," &
                     "[Descrizione],[IDAnagrafica],[RagSociale_DescNominativo],[Caricato],[Scaricato]," &
                     "[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento],[percRicarico]," &
                     "[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo]," &
                     "[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato],[EcoContributo]," &
                     "[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto]," &
                     "[TipologiaConto],[TipoMovimento],[SerialeLotto],[Scadenza],[IDTipologiaArticolo]," &
                     "[DataFattFornitore],[NumFattFornitore],[IDTaglia],[Taglia],[IDColore]," &
                     "[Colore],[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto]," &
                     "[PrzAcqScontato],[PrzAcqScontatoIvato],[Reso],[StatoInvioSuWeb],[TipoOperazione],[IDCassa],[TotImponibileRicavo])" _
                 & " SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo," _
                 & " D.Descrizione, @IDAnagrafica, @RagSocCL, " & Caricato & ", " & Scaricato & "," _
                 & " D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico," _
                 & " D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente," _
                 & " D.IDCodiceIva, D.AliquotaIVA, @IDAzienda, @TipoContatto, 0," _
                 & " D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, D.TotaleImponibile + D.TotaleImposta, D.EcoContributo," _
                 & " D.Sconto1, D.Sconto2, D.Sconto3, D.IDRiga," _
                 & " (SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino)," _
                 & " D.IDTipoConto, (SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto)," _
                 & " @TipoMovimento, D.SerialeLotto, " & colScadenza & ", D.IDTipologiaArticolo," _
                 & " @DataFattFornitore, @NumFattFornitore, D.IDTaglia, D.Taglia, D.IDColore," _
                 & " D.Colore, D.IdFornitoreRiferimento, D.NomeFornitoreRiferimento, " & colProduzioneLotto & ", D.PrezzoAcquisto, D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100)," _
                 & " D.Reso, D.StatoInvioSuWeb, D.TipoOperazione, @IDCassa, D.TotImponibileRicavo" _
                 & " FROM TabDocumenti_Dettaglio D" _
                 & " WHERE D.IDDocumento = @IDDocumento AND " & Colonna & " = @Movimenta" _
                 & " AND D.IDArticolo <> 0 AND D.IDTipologiaArticolo <> 5"

            Using conn As New SqlConnection(DB_connessione.strConnServer)
                Using cmdMovimenta As New SqlCommand(strSQL, conn)
                    cmdMovimenta.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    cmdMovimenta.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    cmdMovimenta.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = If(strRagSocCL Is Nothing, "", strRagSocCL)
                    cmdMovimenta.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = If(strDescrizioneDoc Is Nothing, "", strDescrizioneDoc)
                    cmdMovimenta.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    cmdMovimenta.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = intIDAziendaCorrente
                    cmdMovimenta.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    cmdMovimenta.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = If(strTipoMovimento Is Nothing, "", strTipoMovimento)
                    ' The supplier invoice date is a non-nullable Date. Only its day part is
                    ' stored.
                    cmdMovimenta.Parameters.Add("@DataFattFornitore", SqlDbType.DateTime).Value = DataFattFornitore.Date
                    cmdMovimenta.Parameters.Add("@NumFattFornitore", SqlDbType.NVarChar).Value = If(strNumFattFornitore Is Nothing, "", strNumFattFornitore)
                    cmdMovimenta.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = _IdentificativoCASSA()
                    cmdMovimenta.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    cmdMovimenta.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = Movimenta
                    conn.Open()
                    cmdMovimenta.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore in procedAggMovimenti_FormFattCaricoMag:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL)
        End Try
    End Sub

    ''' <summary>
    ''' Writes stock movements for a supplier DDT. The quantity always goes to Caricato, whatever
    ''' strTipoMovimento says, and only lines flagged Carica are read. The DDT number and date are
    ''' written into the supplier-invoice columns, except for type 17. Failures are shown and also
    ''' passed to LogErrore.
    ''' </summary>
    Sub procedAggMovimenti_FormDDTFornitori(ByVal intIDDOc As Integer, ByVal strTipoMovimento As String, ByVal intIDAnagrafica As Integer, ByVal strRagSocCL As String, ByVal strDescrizioneDoc As String, ByVal intIDUtenteCorrente As Integer, ByVal intIDTipoContatto As Integer, ByVal dteDataOperazione As Date, ByVal strNumDDTFornitore As String, ByVal DataDDTFornitore As Date?, ByVal intTipoDocumento As Integer)
        Dim strSQL As String = ""
        Try
            Dim Movimenta As Boolean = True
            Dim SQLcampiAggiuntivi As String = ""   'per evitare di spingere la data e il numero documento in tabella
            Dim SQLcampiAggiuntiviVALORI As String = ""    'altrimenti nel caso del reso sovrascrive e sporca i dati

            ' Both fragments are added together or not at all, so the column list and the value
            ' list keep the same count. For type 17 the two columns are simply not set by this
            ' statement.
            If intTipoDocumento <> 17 Then
                SQLcampiAggiuntivi = "[DataFattFornitore],[NumFattFornitore],"
                SQLcampiAggiuntiviVALORI = "@DataDDTFornitore, @NumDDTFornitore,"
            End If

            Dim colScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                        "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                        "ELSE D.Scadenza END"
            Dim colProduzioneLotto As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                               "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                               "ELSE D.DataProduzioneLotto END"

            ' Unlike the other movement routines, this statement does not set StatoInvioSuWeb or
            ' TipoOperazione. Caricato is fixed to the line quantity and Scaricato to 0.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo]," &
                     "[Descrizione],[IDAnagrafica],[RagSociale_DescNominativo],[Caricato],[Scaricato]," &
                     "[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento],[percRicarico]," &
                     "[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo]," &
                     "[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato],[EcoContributo]," &
                     "[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto]," &
                     "[TipologiaConto],[TipoMovimento],[SerialeLotto],[Scadenza],[IDTipologiaArticolo]," &
                     "" & SQLcampiAggiuntivi & "" &
                     "[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento]," &
                     "[NomeFornitoreRiferimento],[DataProduzioneLotto],[PrzAcqScontato],[PrzAcqScontatoIvato]," &
                     "[Reso],[IDCassa],[TotImponibileRicavo])" _
                 & " SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo," _
                 & " D.Descrizione, @IDAnagrafica, @RagSocCL, D.Quantità, 0," _
                 & " D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico," _
                 & " D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente," _
                 & " D.IDCodiceIva, D.AliquotaIVA, @IDAzienda, @TipoContatto, 0," _
                 & " D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, D.TotaleImponibile + D.TotaleImposta, D.EcoContributo," _
                 & " D.Sconto1, D.Sconto2, D.Sconto3, D.IDRiga," _
                 & " (SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino)," _
                 & " D.IDTipoConto, (SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto)," _
                 & " @TipoMovimento, D.SerialeLotto, " & colScadenza & ", D.IDTipologiaArticolo, " _
                 & SQLcampiAggiuntiviVALORI & "D.IDTaglia, D.Taglia, D.IDColore, D.Colore, D.IdFornitoreRiferimento," _
                 & " D.NomeFornitoreRiferimento, " & colProduzioneLotto & ", D.PrezzoAcquisto, D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100)," _
                 & " D.Reso, @IDCassa, D.TotImponibileRicavo" _
                 & " FROM TabDocumenti_Dettaglio D" _
                 & " WHERE D.IDDocumento = @IDDocumento AND D.Carica = @Movimenta" _
                 & " AND D.IDArticolo <> 0 AND D.IDTipologiaArticolo <> 5"

            Using conn As New SqlConnection(DB_connessione.strConnServer)
                Using cmdMovimenta As New SqlCommand(strSQL, conn)
                    cmdMovimenta.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    cmdMovimenta.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    cmdMovimenta.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = If(strRagSocCL Is Nothing, "", strRagSocCL)
                    cmdMovimenta.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = If(strDescrizioneDoc Is Nothing, "", strDescrizioneDoc)
                    cmdMovimenta.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    cmdMovimenta.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = intIDAziendaCorrente
                    cmdMovimenta.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    cmdMovimenta.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = If(strTipoMovimento Is Nothing, "", strTipoMovimento)
                    cmdMovimenta.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = _IdentificativoCASSA()
                    cmdMovimenta.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    cmdMovimenta.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = Movimenta

                    ' The two extra parameters are bound only when their placeholders were added
                    ' to the statement.
                    If intTipoDocumento <> 17 Then
                        ' A missing DDT date goes through DbDateValue, as the document dates do in
                        ' SQL_RegistraNuovoDoc. A missing number is stored as an empty string, and
                        ' any other number is trimmed.
                        cmdMovimenta.Parameters.Add("@DataDDTFornitore", SqlDbType.DateTime).Value = DbDateValue(DataDDTFornitore)
                        cmdMovimenta.Parameters.Add("@NumDDTFornitore", SqlDbType.NVarChar).Value = If(strNumDDTFornitore Is Nothing, "", strNumDDTFornitore.Trim())
                    End If
                    conn.Open()
                    cmdMovimenta.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' The error is both shown to the user and handed to LogErrore, which the other
            ' movement routines do not do.
            MessageBox.Show("Errore in procedAggMovimenti_FormDDTFornitori:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL)
            LogErrore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes stock movements for a work sheet, using only the lines flagged Scarica. The direction
    ''' still follows strTipoMovimento. This variant leaves out the purchase prices, Reso, the
    ''' send-status columns and IDCassa.
    ''' </summary>
    Public Sub procedAggMovimenti_SkIntervento(ByVal intIDDOc As Integer, ByVal strTipoMovimento As String, ByVal intIDAnagrafica As Integer, ByVal strRagSocCL As String, ByVal strDescrizioneDoc As String, ByVal intIDUtenteCorrente As Integer, ByVal intIDTipoContatto As Integer, ByVal dteDataOperazione As Date)
        Dim strSQL As String = ""
        Try
            Dim Movimenta As Boolean = True
            Dim Caricato, Scaricato As String
            ' "SCARICO" puts the quantity in Scaricato. Any other value loads it into Caricato,
            ' even though only Scarica-flagged lines are selected.
            If strTipoMovimento = "SCARICO" Then
                Caricato = "0" : Scaricato = "D.Quantità"
            Else
                Caricato = "D.Quantità" : Scaricato = "0"
            End If

            Dim colScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                        "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                        "ELSE D.Scadenza END"
            Dim colProduzioneLotto As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                               "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                               "ELSE D.DataProduzioneLotto END"

            ' This column list is shorter than in the other movement routines, so the SELECT list
            ' ends at TotImponibileRicavo. Both lists have to change together.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo]," &
                     "[Descrizione],[IDAnagrafica],[RagSociale_DescNominativo],[Caricato],[Scaricato]," &
                     "[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento],[percRicarico]," &
                     "[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo]," &
                     "[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato],[EcoContributo]," &
                     "[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto]," &
                     "[TipologiaConto],[TipoMovimento],[SerialeLotto],[Scadenza],[IDTipologiaArticolo]," &
                     "[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento]," &
                     "[NomeFornitoreRiferimento],[DataProduzioneLotto],[TotImponibileRicavo])" _
                 & " SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo," _
                 & " D.Descrizione, @IDAnagrafica, @RagSocCL, " & Caricato & ", " & Scaricato & "," _
                 & " D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico," _
                 & " D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente," _
                 & " D.IDCodiceIva, D.AliquotaIVA, @IDAzienda, @TipoContatto, 0," _
                 & " D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, D.TotaleImponibile + D.TotaleImposta, D.EcoContributo," _
                 & " D.Sconto1, D.Sconto2, D.Sconto3, D.IDRiga," _
                 & " (SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino)," _
                 & " D.IDTipoConto, (SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto)," _
                 & " @TipoMovimento, D.SerialeLotto, " & colScadenza & ", D.IDTipologiaArticolo," _
                 & " D.IDTaglia, D.Taglia, D.IDColore, D.Colore, D.IdFornitoreRiferimento," _
                 & " D.NomeFornitoreRiferimento, " & colProduzioneLotto & ", D.TotImponibileRicavo" _
                 & " FROM TabDocumenti_Dettaglio D" _
                 & " WHERE D.IDDocumento = @IDDocumento AND D.Scarica = @Scarica" _
                 & " AND D.IDArticolo <> 0 AND D.IDTipologiaArticolo <> 5"

            Using conn As New SqlConnection(DB_connessione.strConnServer)
                Using cmdMovimenta As New SqlCommand(strSQL, conn)
                    cmdMovimenta.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    cmdMovimenta.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    cmdMovimenta.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = If(strRagSocCL Is Nothing, "", strRagSocCL)
                    cmdMovimenta.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = If(strDescrizioneDoc Is Nothing, "", strDescrizioneDoc)
                    cmdMovimenta.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    cmdMovimenta.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = intIDAziendaCorrente
                    cmdMovimenta.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    cmdMovimenta.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = If(strTipoMovimento Is Nothing, "", strTipoMovimento)
                    cmdMovimenta.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    ' The flag is bound under the name @Scarica, matching the placeholder in this
                    ' statement's WHERE clause. The value is always True.
                    cmdMovimenta.Parameters.Add("@Scarica", SqlDbType.Bit).Value = Movimenta
                    conn.Open()
                    cmdMovimenta.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore in procedAggMovimenti_SkIntervento:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
