' Reads and writes rows of the ANAGRAFICA table and builds the attachments folder path for one of
' its records. Each data method branches on the shared bitModalitàWeb flag: when it is False, the
' method opens its own SqlConnection on the configured connection string. When it is True, the
' same SQL text or the same argument list goes to myServiceEvraLix or to the helpers on cl. After
' a web-mode insert or update, the local ANAGRAFICA data is resynchronised through cl. The module
' keeps no state of its own and reads the globals intIDAziendaCorrente, verDemoLimitIns,
' numMaxInsVersDemo and strCartellaArchivio.
Imports System.Data.Common
Imports System.Data.SqlClient


Module ModSQL_ANAGRAFICA
    ''' <summary>
    ''' Restituisce il percorso fisico alla cartella ALLEGATI
    ''' </summary>
    ''' <param name="intIDAnagrafica"></param>
    ''' <returns></returns>
    Public Function _pathcartellaNominativo(ByVal intIDAnagrafica As Integer) As String
        ' Reads the record's DescrizioneNominativo and trims it. The integer ID is concatenated
        ' inside quotes, so ID 42 yields WHERE IDAnagrafica ='42'.
        Dim strDescrizioneNominativo As String = Trim(cl.sqlScalar_str("SELECT DescrizioneNominativo FROM  Anagrafica WHERE IDAnagrafica ='" & intIDAnagrafica & "'").ToString)
        ' Splitting on every character the file system forbids in file names and rejoining with
        ' "_" replaces each such character with one underscore. So "Rossi/Bianchi" becomes
        ' "Rossi_Bianchi" and "A<>B" becomes "A__B", while spaces and dots are kept as they are.
        strDescrizioneNominativo = String.Join("_", strDescrizioneNominativo.Split(System.IO.Path.GetInvalidFileNameChars()))
        Dim strIDAnagrafica As String = Convert.ToString(intIDAnagrafica)
        ' The result has the form <application
        ' folder>\<strCartellaArchivio>\Allegati\Cod<ID>_<cleaned description>, for example
        ' ...\Allegati\Cod42_Rossi_Bianchi. Only the two ends of the whole path are trimmed, and
        ' nothing here creates the folder or checks that it exists.
        Return Trim(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\Allegati\" & "Cod" & strIDAnagrafica & "_" & strDescrizioneNominativo & "")
    End Function

    ''' <summary>
    ''' Returns a DataSet with one table named ANAGRAFICA holding every column of the matching rows,
    ''' sorted by DescrizioneNominativo. strCondizAND is pasted verbatim after the fixed
    ''' IDAnagrafica &gt; '0' condition, so it must be empty or start with AND, as in "AND
    ''' bitCliente = 1". It must not carry its own ORDER BY, because one is appended after it.
    ''' </summary>
    Public Function SQL_DSAnagrafica(ByVal strCondizAND As String) As DataSet
        Dim myDataSet As New DataSet
        Dim sql As String = "SELECT * FROM ANAGRAFICA  WHERE IDAnagrafica > '0' " & strCondizAND & " ORDER BY DescrizioneNominativo"
        ' Desktop mode queries the database directly. Web mode sends the identical SQL text to the
        ' service under the same table name.
        If bitModalitàWeb = False Then
            Using myconnection As New SqlConnection(strConnServer)
                Dim myAdapter As New SqlDataAdapter(sql, myconnection)
                ' An exception from Open or Fill reaches the caller; Using still disposes the
                ' connection on the way out.
                myconnection.Open()
                ' Fill adds the rows to a table called ANAGRAFICA inside myDataSet, which is the
                ' name callers use to reach the result.
                myAdapter.Fill(myDataSet, "ANAGRAFICA")
                myconnection.Close()
            End Using
        Else
            ' The empty DataSet created above is replaced by the one the service returns.
            myDataSet = myServiceEvraLix._DataSet(sql, "ANAGRAFICA")
        End If

        Return myDataSet
    End Function

    ''' <summary>
    ''' Overwrites the listed columns of the record whose IDAnagrafica matches, with one argument
    ''' per column. In desktop mode it runs a parameterised UPDATE. In web mode it forwards the
    ''' arguments to the service and then resynchronises the local table. IDAzienda is not an
    ''' argument; the desktop branch writes the current company ID taken from intIDAziendaCorrente.
    ''' </summary>
    Public Sub SQL_ModificaNominativo(ByVal intIDAnagrafica As Integer, ByVal strCodice As String, ByVal intTIpoCOntatto As Integer, ByVal intIDTipologia As Integer, ByVal intIDNaturaGiuridica As Integer, ByVal strDescrizioneNominativo As String, ByVal strRiferimentoPersona As String, ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataDiNascita As String, ByVal strComuneDiNascita As String, ByVal strIDStatoCivile As String, ByVal strPiva As String, ByVal strCodiceFiscale As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strTelefono2 As String, ByVal strCellulare As String, ByVal strFax As String, ByVal strEmail As String, ByVal strSitoWeb As String, ByVal intListino As Integer, ByVal intIDCodiceIVA As Integer, ByVal bitSelezionataIVA As Boolean, ByVal strDescrizioneIVA As String, ByVal intIDBanca As Integer, ByVal strBanca As String, ByVal strABI As String, ByVal strCAB As String, ByVal strCCNum As String, ByVal strCIN As String, ByVal strIBAN As String, ByVal intIDModPagamento As Integer, ByVal strNote As String, ByVal intIDAgenteAssociato As Integer, ByVal valProvvigione As Single, ByVal Affidabilita As String, ByVal valCreditoIniziale As Decimal, ByVal strNazione As String, ByVal valSconto As Single, ByVal strPasswordWeb As String, ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal intIDDestinazionePredef As Integer, ByVal intIDSpedizione As Integer, ByVal intIDPorto As Integer, ByVal intIDVettore As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean, ByVal valFido As Decimal, ByVal intModDataProdLotto As Integer, ByVal intCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitDisabilita As Boolean, ByVal strCodUfficioPA As String, ByVal strCodCentroDiCosto As String, ByVal strPEC As String, ByVal bitClientePA As Boolean, ByVal strTipoDocIdentità As String, ByVal strNumDocIdentità As String, ByVal bitAttivaFido As Boolean)

        ' These three totals stay at zero and are bound to the UPDATE below. Every desktop save
        ' through this method therefore writes 0 to TotaleFatturato, TotalePagato and
        ' TotaleDaPagare, whatever those columns held before.
        Dim TotaleFatturato As Decimal = 0
        Dim TotalePagato As Decimal = 0
        Dim TotaleDaPagare As Decimal = 0


        ' Every SET column is bound to a named parameter. Only the ID in the WHERE clause is
        ' concatenated into the text, inside quotes.
        If bitModalitàWeb = False Then

            'ANAGRAFICA -------------------------------------------------------
            Dim sqlStringaAnagrafica As String = "UPDATE ANAGRAFICA SET " _
            & "[Codice] = @Codice ," _
            & "[TipoContatto] =@TipoContatto ," _
            & "[IDTipologia] = @IDTipologia ," _
            & "[IDAzienda] = @IDAzienda ," _
            & "[IDNaturaGiuridica] = @IDNaturaGiuridica ," _
            & "[DescrizioneNominativo] = @DescrizioneNominativo ," _
            & "[RiferimentoPersona] = @RiferimentoPersona ," _
            & "[RagSociale] = @RagSociale ," _
            & "[Cognome] = @Cognome ," _
            & "[Nome] = @Nome ," _
            & "[DataDiNascita] = @DataDiNascita ," _
            & "[ComuneNascita] = @ComuneNascita ," _
            & "[IDStatoCivile] = @IDStatoCivile ," _
            & "[Piva] = @Piva ," _
            & "[CodiceFiscale] = @CodiceFiscale ," _
            & "[Indirizzo] = @Indirizzo ," _
            & "[Cap] = @Cap ," _
            & "[Città] = @Città ," _
            & "[Provincia] = @Provincia ," _
            & "[Telefono] = @Telefono ," _
            & "[Telefono2] = @Telefono2 ," _
            & "[Cellulare] = @Cellulare ," _
            & "[Fax] = @Fax ," _
            & "[Email] = @Email ," _
            & "[PEC] = @PEC ," _
            & "[SitoWeb] = @SitoWeb ," _
            & "[Listino] = @Listino ," _
            & "[IDCodiceIVA] = @IDCodiceIVA ," _
            & "[SelezionataIVA] = @SelezionataIVA ," _
            & "[DescrizioneIVA] = @DescrizioneIVA ," _
            & "[IDBanca] = @IDBanca ," _
            & "[Banca] = @Banca ," _
            & "[ABI] = @ABI ," _
            & "[CAB] = @CAB ," _
            & "[CCNum] = @CCNum ," _
            & "[CIN] = @CIN ," _
            & "[IBAN] = @IBAN ," _
            & "[IDModPagamento] = @IDModPagamento ," _
            & "[Note] = @Note ," _
            & "[IDAgenteAssociato] = @IDAgenteAssociato ," _
            & "[Provvigione] = @Provvigione ," _
            & "[Affidabilita] = @Affidabilita ," _
            & "[CreditoIniziale] = @CreditoIniziale ," _
            & "[TotaleFatturato] = @TotaleFatturato ," _
            & "[TotalePagato] = @TotalePagato ," _
            & "[TotaleDaPagare] = @TotaleDaPagare ," _
            & "[Fido] = @Fido ," _
            & "[Nazione] = @Nazione ," _
            & "[Sconto] = @Sconto ," _
            & "[PasswordWeb] = @PasswordWeb ," _
            & "[Sconto1] = @Sconto1 ," _
            & "[Sconto2] = @Sconto2 ," _
            & "[Sconto3] = @Sconto3 ," _
            & "[IDDestinazionePred] = @IDDestinazionePred ," _
            & "[IDSpedizionaAMezzo] = @IDSpedizionaAMezzo ," _
            & "[IDPorto] = @IDPorto ," _
            & "[IDVettore] = @IDVettore ," _
            & "[bitCliente] = @bitCliente ," _
            & "[bitFornitore] = @bitFornitore ," _
            & "[ModDataProdLotto] = @ModDataProdLotto ," _
            & "[IDcategoriaCliente] = @IDcategoriaCliente ," _
            & "[IvaSospesa] = @IvaSospesa ," _
            & "[bitDisabilita] = @bitDisabilita ," _
            & "[CodUfficioPA] = @CodUfficioPA ," _
            & "[CodCentroDiCosto] = @CodCentroDiCosto ," _
            & "[bitClientePA] = @bitClientePA ," _
            & "[TipoDocIdentità] = @TipoDocIdentità ," _
            & "[NumDocIdentità] = @NumDocIdentità ," _
            & "[bitAttivaFido] = @bitAttivaFido " _
            & "WHERE IDAnagrafica = '" & intIDAnagrafica & "'"

            ' The connection string comes from DB_connessione. Using disposes the connection even
            ' when ExecuteNonQuery throws, and the exception then propagates to the caller.
            Using sqlConnectionAnagrafica As New SqlConnection(DB_connessione.strConnServer)
                Dim sqlCommand As New SqlCommand(sqlStringaAnagrafica, sqlConnectionAnagrafica)


                ' SqlClient binds @names by name, not by position, so these AddWithValue calls
                ' need not follow the order of the SET list. Every @name used in the SQL text must
                ' be added here, or SQL Server rejects the command.
                sqlCommand.Parameters.AddWithValue("@bitAttivaFido", bitAttivaFido)
                sqlCommand.Parameters.AddWithValue("@bitClientePA", bitClientePA)
                ' AddWithValue infers the SQL type from the .NET value: String goes as nvarchar,
                ' Integer as int, Single as real, Decimal as decimal and Boolean as bit. A String
                ' argument that is Nothing leaves the parameter without a value, and SqlClient
                ' then reports it as not supplied. Callers therefore pass "" for empty text.
                sqlCommand.Parameters.AddWithValue("@Codice", strCodice)
                sqlCommand.Parameters.AddWithValue("@TipoContatto", intTIpoCOntatto)
                sqlCommand.Parameters.AddWithValue("@IDTipologia", intIDTipologia)
                ' The company ID is taken from the global rather than the arguments, so a saved
                ' record is stamped with whichever company is current at save time.
                sqlCommand.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                sqlCommand.Parameters.AddWithValue("@IDNaturaGiuridica", intIDNaturaGiuridica)
                sqlCommand.Parameters.AddWithValue("@DescrizioneNominativo", strDescrizioneNominativo)
                sqlCommand.Parameters.AddWithValue("@RiferimentoPersona", strRiferimentoPersona)
                sqlCommand.Parameters.AddWithValue("@RagSociale", strRagSociale)
                sqlCommand.Parameters.AddWithValue("@Cognome", strCognome)
                sqlCommand.Parameters.AddWithValue("@Nome", strNome)
                ' The birth date travels as text, so any conversion to the column's type happens
                ' on the server and depends on its date format rules.
                sqlCommand.Parameters.AddWithValue("@DataDiNascita", strDataDiNascita)
                sqlCommand.Parameters.AddWithValue("@ComuneNascita", strComuneDiNascita)
                sqlCommand.Parameters.AddWithValue("@IDStatoCivile", strIDStatoCivile)
                sqlCommand.Parameters.AddWithValue("@Piva", strPiva)
                sqlCommand.Parameters.AddWithValue("@CodiceFiscale", strCodiceFiscale)
                sqlCommand.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
                sqlCommand.Parameters.AddWithValue("@Cap", strCap)
                sqlCommand.Parameters.AddWithValue("@Città", strCittà)
                sqlCommand.Parameters.AddWithValue("@Provincia", strProvincia)
                sqlCommand.Parameters.AddWithValue("@Telefono", strTelefono)
                sqlCommand.Parameters.AddWithValue("@Telefono2", strTelefono2)
                sqlCommand.Parameters.AddWithValue("@Cellulare", strCellulare)
                sqlCommand.Parameters.AddWithValue("@Fax", strFax)
                sqlCommand.Parameters.AddWithValue("@Email", strEmail)
                sqlCommand.Parameters.AddWithValue("@PEC", strPEC)
                sqlCommand.Parameters.AddWithValue("@SitoWeb", strSitoWeb)
                sqlCommand.Parameters.AddWithValue("@Listino", intListino)
                sqlCommand.Parameters.AddWithValue("@IDCodiceIVA", intIDCodiceIVA)
                sqlCommand.Parameters.AddWithValue("@SelezionataIVA", bitSelezionataIVA)
                sqlCommand.Parameters.AddWithValue("@DescrizioneIVA", strDescrizioneIVA)
                sqlCommand.Parameters.AddWithValue("@IDBanca", intIDBanca)
                sqlCommand.Parameters.AddWithValue("@Banca", strBanca)
                sqlCommand.Parameters.AddWithValue("@ABI", strABI)
                sqlCommand.Parameters.AddWithValue("@CAB", strCAB)
                sqlCommand.Parameters.AddWithValue("@CCNum", strCCNum)
                sqlCommand.Parameters.AddWithValue("@CIN", strCIN)
                sqlCommand.Parameters.AddWithValue("@IBAN", strIBAN)
                sqlCommand.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
                sqlCommand.Parameters.AddWithValue("@Note", strNote)
                sqlCommand.Parameters.AddWithValue("@IDAgenteAssociato", intIDAgenteAssociato)
                sqlCommand.Parameters.AddWithValue("@Provvigione", valProvvigione)
                sqlCommand.Parameters.AddWithValue("@Affidabilita", Affidabilita)
                sqlCommand.Parameters.AddWithValue("@CreditoIniziale", valCreditoIniziale)
                sqlCommand.Parameters.AddWithValue("@TotaleFatturato", TotaleFatturato)
                sqlCommand.Parameters.AddWithValue("@TotalePagato", TotalePagato)
                sqlCommand.Parameters.AddWithValue("@TotaleDaPagare", TotaleDaPagare)
                sqlCommand.Parameters.AddWithValue("@Fido", valFido)
                sqlCommand.Parameters.AddWithValue("@Nazione", strNazione)
                sqlCommand.Parameters.AddWithValue("@Sconto", valSconto)
                ' PasswordWeb is stored exactly as passed; no transformation is applied in this
                ' method.
                sqlCommand.Parameters.AddWithValue("@PasswordWeb", strPasswordWeb)
                sqlCommand.Parameters.AddWithValue("@Sconto1", valSconto1)
                sqlCommand.Parameters.AddWithValue("@Sconto2", valSconto2)
                sqlCommand.Parameters.AddWithValue("@Sconto3", valSconto3)
                sqlCommand.Parameters.AddWithValue("@IDDestinazionePred", intIDDestinazionePredef)
                sqlCommand.Parameters.AddWithValue("@IDSpedizionaAMezzo", intIDSpedizione)
                sqlCommand.Parameters.AddWithValue("@IDPorto", intIDPorto)
                sqlCommand.Parameters.AddWithValue("@IDVettore", intIDVettore)
                sqlCommand.Parameters.AddWithValue("@bitCliente", bitCliente)
                sqlCommand.Parameters.AddWithValue("@bitFornitore", bitFornitore)
                sqlCommand.Parameters.AddWithValue("@ModDataProdLotto", intModDataProdLotto)
                sqlCommand.Parameters.AddWithValue("@IDcategoriaCliente", intCategoriaCliente)
                sqlCommand.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
                sqlCommand.Parameters.AddWithValue("@bitDisabilita", bitDisabilita)
                sqlCommand.Parameters.AddWithValue("@CodUfficioPA", strCodUfficioPA)
                ' Calling ToString on the SqlParameter returned by AddWithValue only yields its
                ' name, and that result is discarded. The parameter is already in the collection,
                ' so these three lines bind like the ones above.
                sqlCommand.Parameters.AddWithValue("@CodCentroDiCosto", strCodCentroDiCosto).ToString()
                sqlCommand.Parameters.AddWithValue("@TipoDocIdentità", strTipoDocIdentità).ToString()
                sqlCommand.Parameters.AddWithValue("@NumDocIdentità", strNumDocIdentità).ToString()
                sqlConnectionAnagrafica.Open()
                ' ExecuteNonQuery returns how many rows the UPDATE changed. It is 0 when no row
                ' has that ID, in which case no error is raised and nothing is inserted; the count
                ' is only written to the console.
                Dim rows As Integer = sqlCommand.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rows)
                sqlConnectionAnagrafica.Close()
            End Using

        Else
            ' The service receives the caller's values, but here strPEC, the two identity-document
            ' values and bitClientePA come after strCodCentroDiCosto. That order has to match the
            ' service's own signature.
            myServiceEvraLix.SQL_ModificaNominativo(intIDAnagrafica, strCodice, intTIpoCOntatto, intIDTipologia, intIDNaturaGiuridica, strDescrizioneNominativo, strRiferimentoPersona, strRagSociale, strCognome, strNome, strDataDiNascita, strComuneDiNascita, strIDStatoCivile, strPiva, strCodiceFiscale, strIndirizzo, strCap, strCittà, strProvincia, strTelefono, strTelefono2, strCellulare, strFax, strEmail, strSitoWeb, intListino, intIDCodiceIVA, bitSelezionataIVA, strDescrizioneIVA, intIDBanca, strBanca, strABI, strCAB, strCCNum, strCIN, strIBAN, intIDModPagamento, strNote, intIDAgenteAssociato, valProvvigione, Affidabilita, valCreditoIniziale, strNazione, valSconto, strPasswordWeb, valSconto1, valSconto2, valSconto3, intIDDestinazionePredef, intIDSpedizione, intIDPorto, intIDVettore, bitCliente, bitFornitore, valFido, intModDataProdLotto, intCategoriaCliente, bitIvaSospesa, bitDisabilita, strCodUfficioPA, strCodCentroDiCosto, strPEC, strTipoDocIdentità, strNumDocIdentità, bitClientePA)

            ' After the remote save, SincronizzaTabellaANAGRAFICA on cl refreshes the local
            ' ANAGRAFICA data. If it throws, the exception is not rethrown: Attendere is closed
            ' and the method returns normally.
            If bitModalitàWeb = True Then
                Try
                    cl.SincronizzaTabellaANAGRAFICA()
                Catch ex As Exception
                    Attendere.Close()
                End Try
            End If

        End If


    End Sub


    ''' <summary>
    ''' Inserts a new record and takes the same argument list as SQL_ModificaNominativo, minus the
    ''' ID. IDAnagrafica is absent from the column list, so its value comes from the table's own
    ''' definition, and the new ID is not returned to the caller.
    ''' </summary>
    Public Sub SQL_RegistraNominativo(ByVal strCodice As String, ByVal intTIpoCOntatto As Integer, ByVal intIDTipologia As Integer, ByVal intIDNaturaGiuridica As Integer, ByVal strDescrizioneNominativo As String, ByVal strRiferimentoPersona As String, ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataDiNascita As String, ByVal strComuneDiNascita As String, ByVal strIDStatoCivile As String, ByVal strPiva As String, ByVal strCodiceFiscale As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strTelefono2 As String, ByVal strCellulare As String, ByVal strFax As String, ByVal strEmail As String, ByVal strSitoWeb As String, ByVal intListino As Integer, ByVal intIDCodiceIVA As Integer, ByVal bitSelezionataIVA As Boolean, ByVal strDescrizioneIVA As String, ByVal intIDBanca As Integer, ByVal strBanca As String, ByVal strABI As String, ByVal strCAB As String, ByVal strCCNum As String, ByVal strCIN As String, ByVal strIBAN As String, ByVal intIDModPagamento As Integer, ByVal strNote As String, ByVal intIDAgenteAssociato As Integer, ByVal valProvvigione As Single, ByVal Affidabilita As String, ByVal valCreditoIniziale As Decimal, ByVal strNazione As String, ByVal valSconto As Single, ByVal strPasswordWeb As String, ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal intIDDestinazionePredef As Integer, ByVal intIDSpedizione As Integer, ByVal intIDPorto As Integer, ByVal intIDVettore As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean, ByVal valFido As Decimal, ByVal intModDataProdLotto As Integer, ByVal intCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitDisabilita As Boolean, ByVal strCodUfficioPA As String, ByVal strCodCentroDiCosto As String, ByVal strPEC As String, ByVal bitClientePA As Boolean, ByVal strTipoDocIdentità As String, ByVal strNumDocIdentità As String, ByVal bitAttivaFido As Boolean)

        ' As in the update, the three totals are bound as zero for the new record in desktop mode.
        Dim TotaleFatturato As Decimal = 0
        Dim TotalePagato As Decimal = 0
        Dim TotaleDaPagare As Decimal = 0


        If bitModalitàWeb = False Then

            ' The column list and the VALUES list pair up by position. A new column must therefore
            ' go at the same place in both lists, and it also needs an AddWithValue for its @name
            ' below.
            Dim sqlStringaAnagrafica As String = "INSERT INTO ANAGRAFICA ([Codice], [TipoContatto], [IDTipologia], [IDAzienda], [IDNaturaGiuridica], [DescrizioneNominativo], [RiferimentoPersona],[RagSociale], [Cognome], [Nome], [DataDiNascita], [ComuneNascita], [IDStatoCivile], [Piva], [CodiceFiscale], [Indirizzo], [Cap], [Città], [Provincia], [Telefono], [Telefono2], [Cellulare], [Fax], [Email], [SitoWeb], [Listino], [IDCodiceIVA], [SelezionataIVA], [DescrizioneIVA], [IDBanca], [Banca], [ABI], [CAB], [CCNum], [CIN], [IBAN], [IDModPagamento], [Note], [IDAgenteAssociato], [Provvigione], [Affidabilita], [CreditoIniziale], [TotaleFatturato], [TotalePagato], [TotaleDaPagare], [Fido], [Nazione], [Sconto], [PasswordWeb], [Sconto1], [Sconto2], [Sconto3], [IDDestinazionePred], [IDSpedizionaAMezzo], [IDPorto], [IDVettore], [bitCliente], [bitFornitore], [ModDataProdLotto],[IDcategoriaCliente],[IvaSospesa], [bitDisabilita], [CodUfficioPA], [CodCentroDiCosto],[PEC],[bitClientePA], [TipoDocIdentità], [NumDocIdentità],[bitAttivaFido]) VALUES (@Codice, @TipoContatto, @IDTipologia, @IDAzienda, @IDNaturaGiuridica, @DescrizioneNominativo, @RiferimentoPersona, @RagSociale, @Cognome, @Nome, @DataDiNascita, @ComuneNascita, @IDStatoCivile, @Piva, @CodiceFiscale ,@Indirizzo, @Cap, @Città, @Provincia, @Telefono, @Telefono2 ,@Cellulare, @Fax, @Email ,@SitoWeb, @Listino, @IDCodiceIVA, @SelezionataIVA, @DescrizioneIVA, @IDBanca, @Banca, @ABI, @CAB, @CCNum, @CIN, @IBAN, @IDModPagamento, @Note, @IDAgenteAssociato, @Provvigione, @Affidabilita, @CreditoIniziale, @TotaleFatturato,@TotalePagato,@TotaleDaPagare,@Fido,@Nazione,@Sconto,@PasswordWeb,@Sconto1,@Sconto2,@Sconto3, @IDDestinazionePred, @IDSpedizionaAMezzo, @IDPorto, @IDVettore, @bitCliente, @bitFornitore, @ModDataProdLotto, @IDcategoriaCliente, @IvaSospesa, @bitDisabilita, @CodUfficioPA, @CodCentroDiCosto, @PEC, @bitClientePA, @TipoDocIdentità, @NumDocIdentità, @bitAttivaFido) "

            Using sqlConnectionAnagrafica As New SqlConnection(DB_connessione.strConnServer)
                Dim sqlCommand As New SqlCommand(sqlStringaAnagrafica, sqlConnectionAnagrafica)

                ' Binding is by name here too, so @ModDataProdLotto can be added early without
                ' affecting which column it fills.
                sqlCommand.Parameters.AddWithValue("@bitAttivaFido", bitAttivaFido)
                sqlCommand.Parameters.AddWithValue("@bitClientePA", bitClientePA)
                sqlCommand.Parameters.AddWithValue("@ModDataProdLotto", intModDataProdLotto)
                sqlCommand.Parameters.AddWithValue("@Codice", strCodice)
                sqlCommand.Parameters.AddWithValue("@TipoContatto", intTIpoCOntatto)
                sqlCommand.Parameters.AddWithValue("@IDTipologia", intIDTipologia)
                ' The new record belongs to the company held in intIDAziendaCorrente at the moment
                ' of the call.
                sqlCommand.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                sqlCommand.Parameters.AddWithValue("@IDNaturaGiuridica", intIDNaturaGiuridica)
                sqlCommand.Parameters.AddWithValue("@DescrizioneNominativo", strDescrizioneNominativo)
                sqlCommand.Parameters.AddWithValue("@RiferimentoPersona", strRiferimentoPersona)
                sqlCommand.Parameters.AddWithValue("@RagSociale", strRagSociale)
                sqlCommand.Parameters.AddWithValue("@Cognome", strCognome)
                sqlCommand.Parameters.AddWithValue("@Nome", strNome)
                sqlCommand.Parameters.AddWithValue("@DataDiNascita", strDataDiNascita)
                sqlCommand.Parameters.AddWithValue("@ComuneNascita", strComuneDiNascita)
                sqlCommand.Parameters.AddWithValue("@IDStatoCivile", strIDStatoCivile)
                sqlCommand.Parameters.AddWithValue("@Piva", strPiva)
                sqlCommand.Parameters.AddWithValue("@CodiceFiscale", strCodiceFiscale)
                sqlCommand.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
                sqlCommand.Parameters.AddWithValue("@Cap", strCap)
                sqlCommand.Parameters.AddWithValue("@Città", strCittà)
                sqlCommand.Parameters.AddWithValue("@Provincia", strProvincia)
                sqlCommand.Parameters.AddWithValue("@Telefono", strTelefono)
                sqlCommand.Parameters.AddWithValue("@Telefono2", strTelefono2)
                sqlCommand.Parameters.AddWithValue("@Cellulare", strCellulare)
                sqlCommand.Parameters.AddWithValue("@Fax", strFax)
                sqlCommand.Parameters.AddWithValue("@Email", strEmail)
                sqlCommand.Parameters.AddWithValue("@PEC", strPEC)
                sqlCommand.Parameters.AddWithValue("@SitoWeb", strSitoWeb)
                sqlCommand.Parameters.AddWithValue("@Listino", intListino)
                sqlCommand.Parameters.AddWithValue("@IDCodiceIVA", intIDCodiceIVA)
                sqlCommand.Parameters.AddWithValue("@SelezionataIVA", bitSelezionataIVA)
                sqlCommand.Parameters.AddWithValue("@DescrizioneIVA", strDescrizioneIVA)
                sqlCommand.Parameters.AddWithValue("@IDBanca", intIDBanca)
                sqlCommand.Parameters.AddWithValue("@Banca", strBanca)
                sqlCommand.Parameters.AddWithValue("@ABI", strABI)
                sqlCommand.Parameters.AddWithValue("@CAB", strCAB)
                sqlCommand.Parameters.AddWithValue("@CCNum", strCCNum)
                sqlCommand.Parameters.AddWithValue("@CIN", strCIN)
                sqlCommand.Parameters.AddWithValue("@IBAN", strIBAN)
                sqlCommand.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
                sqlCommand.Parameters.AddWithValue("@Note", strNote)
                sqlCommand.Parameters.AddWithValue("@IDAgenteAssociato", intIDAgenteAssociato)
                sqlCommand.Parameters.AddWithValue("@Provvigione", valProvvigione)
                sqlCommand.Parameters.AddWithValue("@Affidabilita", Affidabilita)
                sqlCommand.Parameters.AddWithValue("@CreditoIniziale", valCreditoIniziale)
                sqlCommand.Parameters.AddWithValue("@TotaleFatturato", TotaleFatturato)
                sqlCommand.Parameters.AddWithValue("@TotalePagato", TotalePagato)
                sqlCommand.Parameters.AddWithValue("@TotaleDaPagare", TotaleDaPagare)
                sqlCommand.Parameters.AddWithValue("@Fido", valFido)
                sqlCommand.Parameters.AddWithValue("@Nazione", strNazione)
                sqlCommand.Parameters.AddWithValue("@Sconto", valSconto)
                sqlCommand.Parameters.AddWithValue("@PasswordWeb", strPasswordWeb)
                sqlCommand.Parameters.AddWithValue("@Sconto1", valSconto1)
                sqlCommand.Parameters.AddWithValue("@Sconto2", valSconto2)
                sqlCommand.Parameters.AddWithValue("@Sconto3", valSconto3)
                sqlCommand.Parameters.AddWithValue("@IDDestinazionePred", intIDDestinazionePredef)
                sqlCommand.Parameters.AddWithValue("@IDSpedizionaAMezzo", intIDSpedizione)
                sqlCommand.Parameters.AddWithValue("@IDPorto", intIDPorto)
                sqlCommand.Parameters.AddWithValue("@IDVettore", intIDVettore)
                sqlCommand.Parameters.AddWithValue("@bitCliente", bitCliente)
                sqlCommand.Parameters.AddWithValue("@bitFornitore", bitFornitore)
                sqlCommand.Parameters.AddWithValue("@IDcategoriaCliente", intCategoriaCliente)
                sqlCommand.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
                sqlCommand.Parameters.AddWithValue("@bitDisabilita", bitDisabilita)
                sqlCommand.Parameters.AddWithValue("@CodUfficioPA", strCodUfficioPA)
                sqlCommand.Parameters.AddWithValue("@CodCentroDiCosto", strCodCentroDiCosto).ToString()
                sqlCommand.Parameters.AddWithValue("@TipoDocIdentità", strTipoDocIdentità).ToString()
                sqlCommand.Parameters.AddWithValue("@NumDocIdentità", strNumDocIdentità).ToString()
                sqlConnectionAnagrafica.Open()
                ' A single-row VALUES insert normally reports 1. A constraint violation or a
                ' failed type conversion surfaces as a SqlException to the caller instead, after
                ' Using has disposed the connection.
                Dim rows As Integer = sqlCommand.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rows)
                sqlConnectionAnagrafica.Close()
            End Using

        Else
            ' Web mode forwards the arguments in the same order as the update's service call,
            ' without the ID.
            myServiceEvraLix.SQL_RegistraNominativo(strCodice, intTIpoCOntatto, intIDTipologia, intIDNaturaGiuridica, strDescrizioneNominativo, strRiferimentoPersona, strRagSociale, strCognome, strNome, strDataDiNascita, strComuneDiNascita, strIDStatoCivile, strPiva, strCodiceFiscale, strIndirizzo, strCap, strCittà, strProvincia, strTelefono, strTelefono2, strCellulare, strFax, strEmail, strSitoWeb, intListino, intIDCodiceIVA, bitSelezionataIVA, strDescrizioneIVA, intIDBanca, strBanca, strABI, strCAB, strCCNum, strCIN, strIBAN, intIDModPagamento, strNote, intIDAgenteAssociato, valProvvigione, Affidabilita, valCreditoIniziale, strNazione, valSconto, strPasswordWeb, valSconto1, valSconto2, valSconto3, intIDDestinazionePredef, intIDSpedizione, intIDPorto, intIDVettore, bitCliente, bitFornitore, valFido, intModDataProdLotto, intCategoriaCliente, bitIvaSospesa, bitDisabilita, strCodUfficioPA, strCodCentroDiCosto, strPEC, strTipoDocIdentità, strNumDocIdentità, bitClientePA)

            ' As after the update, a failure while resynchronising the local table is swallowed
            ' after Attendere is closed.
            If bitModalitàWeb = True Then
                Try
                    cl.SincronizzaTabellaANAGRAFICA()
                Catch ex As Exception
                    Attendere.Close()
                End Try
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns whatever cl.sqlScalar_str yields, through the same call in both modes. Unlike
    ''' _pathcartellaNominativo, the text is neither trimmed nor stripped of characters.
    ''' </summary>
    Public Function SQL_RicavaNominativoXID(ByVal intIDAnagrafica As Integer) As String
        Dim sqlRicava As String = "SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'"

        Return cl.sqlScalar_str(sqlRicava)
    End Function

    ''' <summary>
    ''' Tells whether the demo insertion limit has been reached. It returns True only when
    ''' verDemoLimitIns is set and ANAGRAFICA already holds at least numMaxInsVersDemo rows. The
    ''' count covers the whole table, across every IDAzienda value.
    ''' </summary>
    Public Function LimiteMaxInserimentoSuperatoAnagrafica() As Boolean
        Dim ContaRecord As Integer
        Dim sql As String = " SELECT COUNT(*) FROM ANAGRAFICA "

        If bitModalitàWeb = False Then
            ' When the limit is switched off, the method returns False without touching the
            ' database.
            If verDemoLimitIns = False Then
                Return False
            End If

            Using sqlConnection1 As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sql, sqlConnection1)
                Try
                    sqlConnection1.Open()
                    ContaRecord = Convert.ToInt32(command.ExecuteScalar())
                    ' The test is >=, so with a limit of 50 a table of 49 rows gives False and a
                    ' table of 50 gives True.
                    If ContaRecord >= numMaxInsVersDemo Then
                        LimiteMaxInserimentoSuperatoAnagrafica = True
                    Else
                        LimiteMaxInserimentoSuperatoAnagrafica = False
                    End If
                    sqlConnection1.Close()

                Catch ex As Exception
                    sqlConnection1.Close()
                End Try

            End Using

        Else
            If verDemoLimitIns = False Then
                Return False
            End If

            ' Web mode counts through the cl helper with the same SQL text; any exception that
            ' helper raises is not caught here.
            ContaRecord = cl._sqlScalar_int(sql, Nothing)

            If ContaRecord >= numMaxInsVersDemo Then
                LimiteMaxInserimentoSuperatoAnagrafica = True
            Else
                LimiteMaxInserimentoSuperatoAnagrafica = False
            End If

        End If

    End Function

    ''' <summary>
    ''' Sets only the bitCliente flag of one record. VB turns the Boolean into "True" or "False", so
    ''' the statement reads SET [bitCliente] = 'True'. SQL Server converts that text to 1 when the
    ''' column is of type bit.
    ''' </summary>
    Public Sub sql_Imposta_bitCliente(ByVal intIDAnagrafica As Integer, ByVal bitCliente As Boolean)
        Dim strSql As String = "UPDATE [ANAGRAFICA]   SET [bitCliente] =  '" & bitCliente & "'  WHERE IDAnagrafica =  '" & intIDAnagrafica & "' "

        ' Desktop mode runs the statement on its own connection; web mode passes the identical
        ' text to cl._sql_comando.
        If bitModalitàWeb = False Then
            Using myConnection As New SqlConnection(DB_connessione.strConnServer)
                myConnection.Open()
                Dim mycommand As New SqlCommand(strSql, myConnection)
                ' The UPDATE runs when ExecuteReader executes. The returned reader is never read,
                ' and closing the connection right after ends it; any SQL error propagates to the
                ' caller.
                Dim readerdb As SqlDataReader = mycommand.ExecuteReader
                myConnection.Close()
            End Using
        Else
            cl._sql_comando(strSql)
        End If


    End Sub

    ''' <summary>
    ''' Works like sql_Imposta_bitCliente but writes the bitFornitore flag, for example SET
    ''' [bitFornitore] = 'False' for a False argument.
    ''' </summary>
    Public Sub sql_Imposta_bitFornitore(ByVal intIDAnagrafica As Integer, ByVal bitFornitore As Boolean)
        Dim strSql As String = "UPDATE [ANAGRAFICA]   SET [bitFornitore] =  '" & bitFornitore & "'  WHERE IDAnagrafica =  '" & intIDAnagrafica & "' "

        If bitModalitàWeb = False Then
            Using myConnection As New SqlConnection(DB_connessione.strConnServer)
                myConnection.Open()
                Dim mycommand As New SqlCommand(strSql, myConnection)
                ' As above, executing the reader is what performs the UPDATE; the reader itself is
                ' discarded.
                Dim readerdb As SqlDataReader = mycommand.ExecuteReader
                myConnection.Close()
            End Using
        Else
            cl._sql_comando(strSql)
        End If


    End Sub


    ''' <summary>
    ''' Sets both role flags in one statement. For example, True and False for record 42 give SET
    ''' [bitCliente] = 'True' ,[bitFornitore] = 'False' WHERE IDAnagrafica = '42'.
    ''' </summary>
    Public Sub sql_AggiornaRif_Cli_Forn(ByVal intIDAnagrafica As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean)
        Dim strSql As String = "UPDATE [ANAGRAFICA]   SET [bitCliente] =  '" & bitCliente & "' ,[bitFornitore] =  '" & bitFornitore & "'  WHERE IDAnagrafica =  '" & intIDAnagrafica & "' "

        If bitModalitàWeb = False Then
            Using myConnection As New SqlConnection(DB_connessione.strConnServer)
                myConnection.Open()
                Dim mycommand As New SqlCommand(strSql, myConnection)
                ' The UPDATE executes through ExecuteReader, and the connection is closed without
                ' the reader being read.
                Dim readerdb As SqlDataReader = mycommand.ExecuteReader
                myConnection.Close()
            End Using
        Else
            cl._sql_comando(strSql)
        End If
    End Sub

    ''' <summary>
    ''' Counts the ANAGRAFICA rows of the current company, optionally narrowed by contact type and
    ''' by ID. Both filters arrive as strings, and either may be left empty to skip it.
    ''' </summary>
    Function SQL_ContarecordInAnagrafica(ByVal strTipoContatto As String, ByVal strIDAnagrafica As String) As Integer
        Dim strSql As String
        Dim sb As New System.Text.StringBuilder
        Dim IDAzienda As Integer = intIDAziendaCorrente

        ' VB compares a String with Nothing as if it were "", so both Nothing and "" skip this
        ' filter. Any other text goes through Convert.ToInt32, which throws FormatException for
        ' input such as "abc". That happens before the Try below, so the exception reaches the
        ' caller.
        If strTipoContatto <> Nothing Then
            Dim strNTipoContatto As Integer = Convert.ToInt32(strTipoContatto)
            sb.Append(" AND TipoContatto = '" & strNTipoContatto & "'")
        End If

        ' The same empty-string rule and numeric conversion apply to the ID filter. Only the
        ' parsed integer reaches the SQL text.
        If Not strIDAnagrafica = Nothing Then
            Dim intIDAnag As Integer = Convert.ToInt32(strIDAnagrafica)
            sb.Append(" AND IDAnagrafica = '" & intIDAnag & "'")
        End If
        ' For company 3, strTipoContatto "2" and strIDAnagrafica "", this gives SELECT COUNT(*) AS
        ' ContaRecord FROM ANAGRAFICA WHERE IDAzienda = '3' AND TipoContatto = '2'. Substring(0)
        ' returns the builder's whole text.
        strSql = " SELECT COUNT(*) AS ContaRecord FROM ANAGRAFICA WHERE IDAzienda = '" & IDAzienda & "'" & sb.ToString.Substring(0)

        If bitModalitàWeb = False Then
            Using myCONN As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(strSql, myCONN)
                Dim ContaRecord As Integer
                Try
                    myCONN.Open()
                    ' ExecuteScalar returns the single COUNT value, which Convert.ToInt32 turns
                    ' into the Integer result.
                    ContaRecord = Convert.ToInt32(command.ExecuteScalar())
                    myCONN.Close()
                    Return ContaRecord
                Catch myerror As Exception
                    myCONN.Close()
                    ' Return Nothing in an Integer function yields 0, so a failed query looks the
                    ' same to the caller as a count of zero.
                    Return Nothing
                End Try

            End Using

        Else
            ' Web mode runs the same SQL through cl._sqlScalar_int and returns its result
            ' unchanged.
            Return cl._sqlScalar_int(strSql, Nothing)

        End If
    End Function


End Module
