' Most public functions here build a T-SQL string by concatenating optional filter fragments,
' usually in a StringBuilder. They then either open their own SqlConnection from strConnServer or
' hand the text to cl or to the web-mode _sqlScalar_int call, and return a DataSet, a scalar or
' nothing. Text values are passed through Apici before being quoted, and in VB a string compared
' with Nothing counts as empty, which is how optional filters are switched off. Stock, cost and
' price-list updates come as chained procedures whose order matters, such as refreshing component
' prices before summing assembled costs, or copying, marking up, adding VAT and then discounting
' list prices. Document numbering and duplicate checks switch between TabDocumenti and
' TabNumerazioneDoc according to bitModalitàWeb.
Imports System.Data.SqlClient

Module Mod_FunzioniSQL
    ''' <summary>
    ''' These three fields are read from DataNow once, when the module's fields are first
    ''' initialized, not at each call. The GiornoCorr and MeseCorr filters of DSStatisticheVendita
    ''' use them. DSArchivioDocumenti and the day/month/year formatter below declare locals of the
    ''' same names, which hide these fields.
    ''' </summary>
    Dim giornoCorr As Int32 = DataNow.Day
    Dim intMeseCorr As Int32 = DataNow.Month
    Dim intAnnoCorr As Int32 = DataNow.Year

    ''' <summary>
    ''' Inserts a row only when no existing row matches every whereFields pair, returning True after
    ''' an insert and False when a match is found. The connection must already be open, because
    ''' nothing here opens it. Dictionary keys are used verbatim both as column names and as
    ''' parameter names, so they must be plain identifiers, while the values travel as parameters.
    ''' At least one where field is needed, otherwise the WHERE keyword is left with nothing after
    ''' it.
    ''' </summary>
    Public Function InsertIfNotExists(conn As SqlConnection, _
                              tableName As String, _
                              whereFields As Dictionary(Of String, Object), _
                              insertFields As Dictionary(Of String, Object)) As Boolean

        ' Step 1: Detect identity columns
        Dim identityQuery As String = "SELECT COLUMN_NAME 
         FROM INFORMATION_SCHEMA.COLUMNS 
         WHERE TABLE_NAME = @TableName AND TABLE_SCHEMA = @SchemaName AND COLUMNPROPERTY(object_id(TABLE_SCHEMA + '.' + TABLE_NAME), COLUMN_NAME, 'IsIdentity') = 1"

        ' Identity lookup searches only this schema. A name such as "dbo.Clienti" becomes
        ' "Clienti" for the INFORMATION_SCHEMA query, while tableName keeps its prefix in the
        ' later SELECT and INSERT.
        Dim schemaName As String = "dbo" ' Default 
        Dim identityTable As String = tableName.Replace(schemaName & ".", "")
        Dim identityColumns As New List(Of String)

        ' The reader is disposed before the next command runs, because a connection without
        ' multiple active result sets cannot execute a second command while a reader is still open
        ' on it.
        Using identityCmd As New SqlCommand(identityQuery, conn)
            identityCmd.Parameters.AddWithValue("@TableName", identityTable)
            identityCmd.Parameters.AddWithValue("@SchemaName", schemaName)
            Using reader = identityCmd.ExecuteReader()
                While reader.Read()
                    ' Column names collected here are later matched against insertFields keys with
                    ' List.Contains, which compares case-sensitively. A key must therefore use the
                    ' column's exact casing to be recognised and dropped as an identity column.
                    identityColumns.Add(reader.GetString(0))
                End While
            End Using
        End Using

        ' Step 2: Build WHERE clause
        Dim whereClause As New Text.StringBuilder
        ' The counter only decides whether to write the leading AND. Keys Codice and Anno produce
        ' "Codice = @Codice AND Anno = @Anno".
        Dim i As Integer = 0
        For Each field In whereFields.Keys
            If i > 0 Then whereClause.Append(" AND ")
            whereClause.Append($"{field} = @{field}")
            i += 1
        Next

        ' Step 3: Check if record exists
        Dim checkQuery As String = $"SELECT COUNT(*) FROM {tableName} WHERE {whereClause}"
        Using checkCmd As New SqlCommand(checkQuery, conn)
            ' Parameter names mirror the placeholders built above. AddWithValue infers each SQL
            ' type from the .NET type of the value.
            For Each kvp In whereFields
                checkCmd.Parameters.AddWithValue("@" & kvp.Key, kvp.Value)
            Next

            ' COUNT(*) without GROUP BY always returns one integer row, so CInt never receives
            ' Nothing. Any count above zero means at least one row matches.
            Dim exists As Integer = CInt(checkCmd.ExecuteScalar())
            If exists = 0 Then
                ' Step 4: Insert (excluding identity columns)
                Dim finalInsertFields As New Dictionary(Of String, Object)
                ' Identity columns are left out because SQL Server refuses explicit values for
                ' them unless IDENTITY_INSERT is on. At least one non-identity key is needed for
                ' the INSERT to have a column list.
                For Each kvp In insertFields
                    If Not identityColumns.Contains(kvp.Key) Then
                        finalInsertFields.Add(kvp.Key, kvp.Value)
                    End If
                Next

                ' The column list and the parameter list are produced from the same dictionary in
                ' the same enumeration order, so the nth column lines up with the nth @name.
                Dim insertColumns As String = String.Join(", ", finalInsertFields.Keys)
                Dim insertParams As String = String.Join(", ", finalInsertFields.Keys.Select(Function(k) "@" & k))

                Dim insertQuery As String = $"INSERT INTO {tableName} ({insertColumns}) VALUES ({insertParams})"
                Using insertCmd As New SqlCommand(insertQuery, conn)
                    For Each kvp In finalInsertFields
                        insertCmd.Parameters.AddWithValue("@" & kvp.Key, kvp.Value)
                    Next
                    insertCmd.ExecuteNonQuery()
                End Using

                Return True ' Inserted
            Else
                Return False ' Already exists
            End If
        End Using

    End Function

    ''' <summary>
    ''' Returns the location text of one article in one warehouse, with the position appended after
    ''' " -&gt; " when there is one, for example "Scaffale A -&gt; Ripiano 3". The function has no
    ''' As clause, so its result is typed Object.
    ''' </summary>
    Public Function FiltraUbicazione(intIDArt As Integer, _
                                     intIDMag As Integer)
        Dim strDescrUbicazione As String
        Dim strDescrPosizione As String
        ' The INNER JOIN drops article locations that have no TabUbicazioneVoci row. The LEFT
        ' OUTER JOIN keeps locations that have no position row, leaving DescrizionePosizione NULL
        ' for them.
        Dim StrSQL As String = "SELECT TabUbicazioneArticolo.ID, TabUbicazioneArticolo.IDMagazzino, " & _
"TabUbicazioneArticolo.IDArticolo, TabUbicazioneArticolo.IDUbicazione, TabUbicazioneArticolo.IDPosizione,TabUbicazioneVoci.Descrizione, " & _
"TabPosizioneArticolo.DescrizionePosizione " & _
"FROM  TabUbicazioneArticolo INNER JOIN " & _
"TabUbicazioneVoci ON TabUbicazioneArticolo.IDUbicazione = TabUbicazioneVoci.IDUbicazione LEFT OUTER JOIN " & _
"TabPosizioneArticolo ON TabUbicazioneArticolo.IDPosizione = TabPosizioneArticolo.IDPosizione " & _
"WHERE (TabUbicazioneArticolo.IDArticolo = '" & intIDArt & "') AND (TabUbicazioneArticolo.IDMagazzino = '" & intIDMag & "') "
        ' The command comes from cl._command_for_SqlDataReader. CommandBehavior.CloseConnection
        ' makes myReader.Close also close the connection the command uses.
        Dim myCommand As SqlCommand = cl._command_for_SqlDataReader(StrSQL)
        Dim myReader As SqlDataReader
        myReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
        ' Each row overwrites both strings, so when several rows match, the last row read decides
        ' the result. A NULL or zero IDUbicazione suppresses the position text whatever
        ' DescrizionePosizione holds.
        Do While myReader.Read()
            strDescrUbicazione = Trim(myReader("Descrizione"))
            If myReader("IDUbicazione") Is DBNull.Value OrElse myReader("IDUbicazione") = 0 Then
                strDescrPosizione = ""
            Else
                If myReader("DescrizionePosizione") Is DBNull.Value OrElse Len2(myReader("DescrizionePosizione")) = 0 Then
                    strDescrPosizione = ""
                Else
                    strDescrPosizione = Trim(myReader("DescrizionePosizione"))
                End If
            End If
        Loop
        myReader.Close()
        ' The arrow separator is added only when a position text exists, so a bare location
        ' returns just its description.
        If Len2(strDescrPosizione) > 0 Then
            strDescrPosizione = " -> " & strDescrPosizione
        End If

        Return strDescrUbicazione & strDescrPosizione

    End Function

    ''' <summary>
    ''' Produces a yyyy-MM-dd literal, for example 5 March 2024 gives "2024-03-05". Every date
    ''' compared in the concatenated queries of this module is written in this form.
    ''' </summary>
    Public Function FormattaDataISO(_Data As Date) As String
        Return _Data.ToString("yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' Turns a date into year/month/day or day/month/year text without zero padding, so 5 March
    ''' 2024 becomes "2024/3/5" or "5/3/2024". In desktop mode the checkbox state read through
    ''' _VisStatoCheckBox picks the order. In web mode the order depends on the target table name.
    ''' </summary>
    Public Function FormattaDataSqlAruba(_Data As Date, srcTableName As String) As String
        Dim bitModificaDB_Aruba As Boolean = _VisStatoCheckBox("chkServizioMSAzure", "PathStrConnessione")
        Dim strStringaData As String
        ' These locals hide the module-level fields of the same names, so the date argument is
        ' formatted rather than the date the module started with.
        Dim giornoCorr As Int32 = _Data.Day
        Dim intMeseCorr As Int32 = _Data.Month
        Dim intAnnoCorr As Int32 = _Data.Year

        If bitModalitàWeb = False Then
            'modalita locale
            If bitModificaDB_Aruba = True Then
                strStringaData = intAnnoCorr & "/" & intMeseCorr & "/" & giornoCorr
            Else
                strStringaData = giornoCorr & "/" & intMeseCorr & "/" & intAnnoCorr
            End If
        Else
            ' SCELTA WEB SERVE SQL AZURE ARUBA
            If srcTableName = "TabPlanning" Or srcTableName = "TabRisorsePlanning" Or srcTableName = "TabNumerazioneDoc" Or srcTableName = "TabVeicoli_ScadenzeAuto" Then
                strStringaData = intAnnoCorr & "/" & intMeseCorr & "/" & giornoCorr
            Else
                ' STANDARD SQL SERVER
                strStringaData = giornoCorr & "/" & intMeseCorr & "/" & intAnnoCorr
            End If
        End If


        Return strStringaData
    End Function
    ''' <summary>
    ''' Lists loading (CARICO) movements of the current company with unit price, the three discounts
    ''' and the discounted price, newest first, and excludes document type 17. When strIDArticolo or
    ''' strNumRighe is given it must be numeric text, because Convert.ToInt32 throws otherwise. An
    ''' empty value drops the article filter or the TOP limit. sb_condizAND is appended as is and
    ''' must start with " AND".
    ''' </summary>
    Public Function SQL_DSElencoScontiFornitore(strIDArticolo As String, sb_condizAND As String, strNumRighe As String) As DataSet
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String = ""
        Dim Descrizione As String = "CARICO"

        If strIDArticolo <> Nothing Then
            Dim intIDArticola As Int32 = Convert.ToInt32(strIDArticolo)
            sb_condizWhereAND.Append(" AND IDArticolo = '" & intIDArticola & "'")
        End If

        If sb_condizAND <> Nothing Then
            sb_condizWhereAND.Append(sb_condizAND)
        End If

        If strNumRighe <> Nothing Then
            Dim intNumRighe As Int32 = Convert.ToInt32(strNumRighe)
            ' TOP (n) applies after the ORDER BY, so "5" returns the five most recent purchases,
            ' with ties on the same date ordered by discounted price.
            strSQL = "SELECT TOP (" & intNumRighe & ") DataOperazione, RagSociale_DescNominativo, PrezzoUnitario, Sconto1, Sconto2, Sconto3, PrzAcqScontato " & _
            "FROM MovimentazioneArticoli " & _
            "WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDTipoDoc <> '17' AND " & _
            "TipoMovimento = '" & Descrizione & "'" & sb_condizWhereAND.ToString.Substring(0) & _
            " ORDER BY DataOperazione DESC, PrzAcqScontato"

        Else
            strSQL = "SELECT DataOperazione, RagSociale_DescNominativo, PrezzoUnitario, Sconto1, Sconto2, Sconto3, PrzAcqScontato " & _
             "FROM MovimentazioneArticoli  " & _
             "WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDTipoDoc <> '17' AND " & _
             "TipoMovimento = '" & Descrizione & "'" & sb_condizWhereAND.ToString.Substring(0) & _
             " ORDER BY DataOperazione DESC, PrzAcqScontato"

        End If
        Return cl._DataSet(strSQL, "MovimentazioneArticoli")

    End Function

    ''' <summary>
    ''' Counts DestinazioneMerce rows. strCondizWhere follows the table name directly, so it must
    ''' carry its own WHERE keyword, as in " WHERE IDAnagrafica = 12", or be empty to count every
    ''' row. Errors are written to the console and then rethrown unchanged.
    ''' </summary>
    Public Function SQL_ContRecInDestinazioneMerce(strCondizWhere As String) As Integer
        Try
            Dim sb_condizWhere As New Text.StringBuilder
            Dim strSQL As String = " SELECT COUNT(*) " & _
                  "FROM DestinazioneMerce " & _
                  strCondizWhere

            ' The Using block closes the connection even when ExecuteScalar throws. The explicit
            ' Close only runs on success.
            Using myConn As New SqlConnection(strConnServer())
                Dim myCommand As New SqlCommand(strSQL, myConn)
                myConn.Open()
                Dim intCont As Int32 = Convert.ToInt32(myCommand.ExecuteScalar)
                myConn.Close()
                Return intCont
            End Using

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Sums QtàDisponibile over every article of the current company and returns the total as text
    ''' through VB's implicit Integer-to-String conversion, so 1250 becomes "1250". A company with
    ''' no articles makes SUM return NULL, which leaves the total at 0.
    ''' </summary>
    Public Function contaGiacenzaArt() As String
        Dim giacenza As Int32 = 0

        Dim StrSQL As String = "SELECT SUM(QtàDisponibile) AS Expr1 " & _
                "FROM  ARTICOLI " & _
                "WHERE IDAzienda = '" & intIDAziendaCorrente & "'"

        Dim myConnessione As New SqlConnection(strConnServer())
        Dim myCommand As New SqlCommand(StrSQL, myConnessione)

        Try
            myConnessione.Open()
            Dim objSomma As Object = myCommand.ExecuteScalar
            ' If the column holds fractions, Convert.ToInt32 rounds the total to the nearest
            ' integer with ties going to even, so 10.5 becomes 10.
            If objSomma IsNot DBNull.Value Then giacenza = Convert.ToInt32(objSomma)
            myConnessione.Close()

        Catch ex As Exception
            ' The Finally block closes the connection whichever way the Try ends. Closing a
            ' SqlConnection that is already closed does nothing, so the earlier Close does no
            ' harm.
            Throw
        Finally
            myConnessione.Close()
        End Try

        Return giacenza
    End Function

    ''' <summary>
    ''' Returns DescrizioneNominativo of one ANAGRAFICA row. It returns "" both when the row is
    ''' missing (ExecuteScalar gives Nothing) and when the column is NULL (DBNull). Any error closes
    ''' the connection and propagates.
    ''' </summary>
    Public Function RecuperaRagioneSociale(IdAnagrafica As Integer) As String
        Dim EsisteTest As String = "SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = " & IdAnagrafica.ToString
        Dim rtnRagioneSociale As String = Nothing
        Dim myConnessione As New SqlConnection(strConnServer())
        Dim myCommand As New SqlCommand(EsisteTest, myConnessione)

        Try
            myConnessione.Open()
            Dim objRagione As Object = myCommand.ExecuteScalar()
            If objRagione Is Nothing OrElse objRagione Is DBNull.Value Then
                rtnRagioneSociale = ""
            Else
                rtnRagioneSociale = objRagione
            End If
            myConnessione.Close()
        Catch ex As Exception
            myConnessione.Close()
            Throw
        End Try

        Return rtnRagioneSociale

    End Function

    ''' <summary>
    ''' Returns the Email of one ANAGRAFICA row, or "" when the scalar compares equal to Nothing. If
    ''' the query throws, the empty Catch leaves rtnEmail at its initial Nothing.
    ''' </summary>
    Public Function RecuperaEmail(IdAnagrafica As Integer) As String
        Dim EsisteTest As String = "SELECT Email FROM ANAGRAFICA WHERE IDAnagrafica = " & IdAnagrafica.ToString
        Dim rtnEmail As String = Nothing
        Dim myConnessione As New SqlConnection(strConnServer())
        Dim myCommand As New SqlCommand(EsisteTest, myConnessione)

        Try
            myConnessione.Open()
            ' The query is executed once for this test and a second time to fetch the value that
            ' is returned.
            If myCommand.ExecuteScalar() = Nothing Then
                rtnEmail = ""
            Else
                rtnEmail = myCommand.ExecuteScalar
            End If
            myConnessione.Close()
        Catch ex As Exception
        End Try

        Return rtnEmail

    End Function

    Public Function sqlArticoliEsauriti(intIDMag As Int32, intIDFOrnitore As Int32, strDescrArt As String)
        Dim myConnessione As New SqlConnection(strConnServer())
        Dim StrSQL As String
        myConnessione.Open()
        Dim myCommand As New SqlCommand(StrSQL, myConnessione)
        myCommand.ExecuteReader()
        myConnessione.Close()
    End Function

    Public Function sqlArticoliSottoscorta(intIDMag As Int32, intIDFOrnitore As Int32, strDescrArt As String)

    End Function

    Public Function sqlArticoliSituazioneRegolare(intIDMag As Int32, intIDFOrnitore As Int32, strDescrArt As String)

    End Function

    ''' <summary>
    ''' Returns the lots or serial numbers of one article that still have positive stock. There is
    ''' one row per article, lot and category, and also one per expiry date unless
    ''' intRaggruppaPerDateSca is 1. Comparing an Int32 with Nothing compares it with 0, so when
    ''' intIDArt is 0 no query runs and the unassigned DSDati is returned as Nothing. Lot and
    ''' category filters match by prefix, and the description filter matches by prefix or anywhere
    ''' depending on cercaArtPerPrimaLettera.
    ''' </summary>
    Public Function DSLOttiSerialiRaggr(intIDArt As Int32, strDescrArt As String, cercaArtPerPrimaLettera As Boolean, _
                              strSerialeLotto As String, strCategoria As String, strDataScadenza As String, _
                              intIDTipologiaArt As Int32, intIDMovArticolo As Int32, bitVisCarichiFornitori As Boolean, intRaggruppaPerDateSca As Integer) As DataSet
        Dim DSDati As DataSet
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String
        ' Both operands are the same test, so the condition is simply intIDArt <> 0.
        If intIDArt <> Nothing Or intIDArt <> Nothing Then
            sb_condizWhereAND.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
            If intIDMovArticolo <> Nothing Or intIDMovArticolo <> Nothing Then
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.IDMovArticoli = '" & intIDMovArticolo & "'")
            End If
            ' Trim returns "" for Nothing, so a missing description skips this filter instead of
            ' raising an error.
            If Trim(strDescrArt) <> String.Empty Then
                If cercaArtPerPrimaLettera = True Then
                    sb_condizWhereAND.Append(" AND  ARTICOLI.Descrizione LIKE '" & Trim(Apici(strDescrArt)) & "%'")
                Else
                    sb_condizWhereAND.Append(" AND  ARTICOLI.Descrizione LIKE '%" & Trim(Apici(strDescrArt)) & "%'")
                End If
            End If
            If Trim(strSerialeLotto) <> String.Empty Then
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.SerialeLotto LIKE '" & Trim(Apici(strSerialeLotto)) & "%'")
            End If
            If Trim(strCategoria) <> String.Empty Then
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.categoria LIKE '" & Trim(Apici(strCategoria)) & "%'")
            End If
            Dim strScadenza As String
            ' Typology 2 turns on ordering by expiry and the optional expiry cut-off. Any other
            ' value is replaced by 3 before it reaches the query, so only typologies 2 and 3 are
            ' ever searched.
            If intIDTipologiaArt = 2 Then
                strScadenza = "ORDER BY Scadenza"
                If strDataScadenza <> Nothing Then
                    ' The string becomes a Date through VB's implicit conversion, which follows
                    ' the current culture. "31/12/2024" is read correctly only where day-first
                    ' dates are expected, and text that is not a date throws InvalidCastException.
                    Dim dataSca As Date = Trim(strDataScadenza)
                    ' Keeps movements expiring on or before that day, written as an ISO literal
                    ' such as "2024-12-31".
                    sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.Scadenza <= '" & FormattaDataISO(dataSca) & "'")
                End If
            Else
                intIDTipologiaArt = 3
                strScadenza = Nothing
            End If
            ' With 1 the GROUP BY ends after the listed columns, and MIN(Scadenza) reports the
            ' earliest expiry of each lot. Any other value adds Scadenza to the grouping, so a lot
            ' with two expiry dates yields two rows.
            Dim strRaggruppaPerData As String = "  MovimentazioneArticoli.Scadenza "
            If intRaggruppaPerDateSca = 1 Then
                strRaggruppaPerData = ""
            Else
                strRaggruppaPerData = ",  MovimentazioneArticoli.Scadenza "
            End If
            ' The supplier variant adds the reference supplier columns to both the SELECT and the
            ' GROUP BY, which splits a lot into one row per reference supplier.
            If bitVisCarichiFornitori = False Then
                ' HAVING keeps only groups whose loaded minus unloaded total is above zero, so a
                ' lot with 10 loaded and 10 unloaded is left out. For typology 3, strScadenza is
                ' Nothing and concatenates as an empty string, so no ORDER BY is added.
                strSQL = "SELECT  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore,  MovimentazioneArticoli.categoria,  MovimentazioneArticoli.SerialeLotto, " &
                "SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) AS Giacenza, " &
                "MIN( MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                "MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli " &
                "FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo " &
                "WHERE  ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND  ARTICOLI.IDTipologiaArticolo = '" & intIDTipologiaArt & "' " &
                sb_condizWhereAND.ToString.Substring(0) &
                " GROUP BY  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " MovimentazioneArticoli.SerialeLotto,  MovimentazioneArticoli.categoria,  ARTICOLI.IDArticolo, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore " &
                strRaggruppaPerData &
                "HAVING (SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) > 0) " & strScadenza
            Else
                strSQL = "SELECT  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore,  MovimentazioneArticoli.categoria,  MovimentazioneArticoli.SerialeLotto, " &
                "SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) AS Giacenza, " &
                "MIN( MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                "MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli, " &
                " MovimentazioneArticoli.IdFornitoreRiferimento,  MovimentazioneArticoli.NomeFornitoreRiferimento " &
                "FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo " &
                "WHERE  ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND  ARTICOLI.IDTipologiaArticolo = @IDTipologiaArticolo " &
                sb_condizWhereAND.ToString.Substring(0) &
                " GROUP BY  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " MovimentazioneArticoli.SerialeLotto,  MovimentazioneArticoli.categoria,  ARTICOLI.IDArticolo, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore, " &
                " MovimentazioneArticoli.IdFornitoreRiferimento,  MovimentazioneArticoli.NomeFornitoreRiferimento " &
                strRaggruppaPerData &
                "HAVING (SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) > 0) " & strScadenza
            End If

            Dim myConn As New SqlConnection(strConnServer)
            Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
            ' Only the supplier variant contains the @IDTipologiaArticolo placeholder, so the
            ' parameter is added only for it. The other variant writes the typology into the text
            ' as a quoted literal.
            If bitVisCarichiFornitori Then myAdapter.SelectCommand.Parameters.AddWithValue("@IDTipologiaArticolo", intIDTipologiaArt)
            Dim myDS As New DataSet

            ' SqlDataAdapter.Fill leaves the connection in the state it found it. Opening the
            ' connection first keeps it open through Fill until the explicit Close.
            myConn.Open()
            myAdapter.Fill(myDS, "ARTICOLI")
            myConn.Close()
            DSDati = myDS
        End If

        Return DSDati

    End Function

    ''' <summary>
    ''' Applies the same filters, typology rules and positive-stock HAVING as DSLOttiSerialiRaggr.
    ''' Every variant here also returns and groups by DataProduzioneLotto and the reference supplier
    ''' columns. When intIDArt is 0 no query runs and Nothing is returned.
    ''' </summary>
    Public Function DSLOttiSeriali(intIDArt As Int32, strDescrArt As String, cercaArtPerPrimaLettera As Boolean, _
                             strSerialeLotto As String, strCategoria As String, strDataScadenza As String, _
                             intIDTipologiaArt As Int32, intIDMovArticolo As Int32, bitVisCarichiFornitori As Boolean, intRaggruppaPerDateSca As Integer) As DataSet
        Dim DSDati As DataSet
        Dim sb_condizWhereAND As New Text.StringBuilder
        If intIDArt <> Nothing Or intIDArt <> Nothing Then
            sb_condizWhereAND.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
            If intIDMovArticolo <> Nothing Or intIDMovArticolo <> Nothing Then
                ' The movement filter is applied only together with an article, because it sits
                ' inside the intIDArt block.
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.IDMovArticoli = '" & intIDMovArticolo & "'")
            End If
            If Trim(strDescrArt) <> String.Empty Then
                If cercaArtPerPrimaLettera = True Then
                    sb_condizWhereAND.Append(" AND  ARTICOLI.Descrizione LIKE '" & Trim(Apici(strDescrArt)) & "%'")
                Else
                    sb_condizWhereAND.Append(" AND  ARTICOLI.Descrizione LIKE '%" & Trim(Apici(strDescrArt)) & "%'")
                End If
            End If
            If Trim(strSerialeLotto) <> String.Empty Then
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.SerialeLotto LIKE '" & Trim(Apici(strSerialeLotto)) & "%'")
            End If
            If Trim(strCategoria) <> String.Empty Then
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.categoria LIKE '" & Trim(Apici(strCategoria)) & "%'")
            End If
            Dim strSQL As String
            Dim strScadenza As String
            If intIDTipologiaArt = 2 Then
                strScadenza = "ORDER BY Scadenza"
                If strDataScadenza <> Nothing Then
                    Dim dataSca As Date = Trim(strDataScadenza)
                    sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.Scadenza <= '" & FormattaDataISO(dataSca) & "'")
                End If
            Else
                intIDTipologiaArt = 3
                strScadenza = Nothing
            End If
            Dim strRaggruppaPerData As String = "  MovimentazioneArticoli.Scadenza "
            If intRaggruppaPerDateSca = 1 Then
                strRaggruppaPerData = ""
            Else
                strRaggruppaPerData = ",  MovimentazioneArticoli.Scadenza "
            End If
            If bitVisCarichiFornitori = False Then
                strSQL = "SELECT  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore,  MovimentazioneArticoli.categoria,  MovimentazioneArticoli.SerialeLotto, " &
                "SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) AS Giacenza, " &
                "MIN( MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                "MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli,  MovimentazioneArticoli.DataProduzioneLotto,  MovimentazioneArticoli.IdFornitoreRiferimento, " &
                "MovimentazioneArticoli.NomeFornitoreRiferimento " &
                "FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo " &
                "WHERE  ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND  ARTICOLI.IDTipologiaArticolo = '" & intIDTipologiaArt & "' " &
                sb_condizWhereAND.ToString.Substring(0) &
                " GROUP BY  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " MovimentazioneArticoli.SerialeLotto,  MovimentazioneArticoli.categoria,  ARTICOLI.IDArticolo, " &
                " ARTICOLI.UltimoFornitore,  ARTICOLI.IDAnagraficaFornitore,  MovimentazioneArticoli.DataProduzioneLotto, " &
                " MovimentazioneArticoli.IdFornitoreRiferimento, MovimentazioneArticoli.NomeFornitoreRiferimento " &
                strRaggruppaPerData &
                "HAVING (SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) > 0) " & strScadenza
            Else
                ' The supplier variant caps the result with TOP (100). It always places Scadenza
                ' first in the GROUP BY, so each expiry date forms its own row whatever
                ' intRaggruppaPerDateSca says.
                strSQL = "SELECT TOP (100)   ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " ARTICOLI.UltimoFornitore,  MovimentazioneArticoli.categoria,  MovimentazioneArticoli.SerialeLotto, " &
                "SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) AS Giacenza, " &
                "MIN( MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                "MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli, " &
                " MovimentazioneArticoli.IdFornitoreRiferimento,  MovimentazioneArticoli.NomeFornitoreRiferimento,  MovimentazioneArticoli.DataProduzioneLotto " &
                "FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo " &
                "WHERE ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND  ARTICOLI.IDTipologiaArticolo = '" & intIDTipologiaArt & "' " &
                sb_condizWhereAND.ToString.Substring(0) &
                " GROUP BY  MovimentazioneArticoli.Scadenza, ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                " MovimentazioneArticoli.SerialeLotto,  MovimentazioneArticoli.categoria,  ARTICOLI.IDArticolo, " &
                " ARTICOLI.UltimoFornitore,  MovimentazioneArticoli.IdFornitoreRiferimento, " &
                " MovimentazioneArticoli.NomeFornitoreRiferimento,  MovimentazioneArticoli.DataProduzioneLotto " &
                strRaggruppaPerData &
                "HAVING (SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) > 0) " & strScadenza
            End If

            Dim myConn As New SqlConnection(strConnServer)
            Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
            Dim myDS As New DataSet

            myConn.Open()
            myAdapter.Fill(myDS, "ARTICOLI")
            myConn.Close()
            DSDati = myDS
        End If

        Return DSDati

    End Function

    ''' <summary>
    ''' Returns True when ContaNumLottiSeriali finds at least one typology 3 group for the article
    ''' with exactly this serial text and a non-zero balance. No expiry date is passed.
    ''' </summary>
    Public Function verificaEsistSerialePerArticolo(intIDArt As Int32, strSerialeNUmero As String) As Boolean
        Dim contaSeriali As Int32
        Dim bitSerialeEsistente As Boolean
        contaSeriali = ContaNumLottiSeriali(strSerialeNUmero, 3, intIDArt, Nothing)
        If contaSeriali > 0 Then
            bitSerialeEsistente = True
        Else
            bitSerialeEsistente = False
        End If
        Return bitSerialeEsistente
    End Function

    ''' <summary>
    ''' Counts article, lot and category groups whose loaded minus unloaded total is non-zero,
    ''' negative balances included. The result is a number of groups, not a quantity: one lot with 4
    ''' loaded and 1 unloaded counts as 1. An empty lot text or an intIDArt of 0 drops that filter,
    ''' and the lot text must match exactly rather than as a prefix.
    ''' </summary>
    Public Function ContaNumLottiSeriali(strSerialeLotto As String, intIDTipologiaArt As Int32, intIDArt As Int32, strDataScadenza As String) As Int32
        Dim sb_condizWhere As New Text.StringBuilder
        Dim strSQL As String
        Dim conta As Int32
        If Trim(strSerialeLotto) <> String.Empty Then
            sb_condizWhere.Append(" AND  MovimentazioneArticoli.SerialeLotto = '" & Trim(Apici(strSerialeLotto)) & "'")
        End If
        If intIDArt <> Nothing Then
            sb_condizWhere.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
        End If
        ' The expiry filter applies only to typology 2. Here it requires equality, unlike the
        ' on-or-before cut-off used by the listing methods.
        If intIDTipologiaArt = 2 Then
            If strDataScadenza <> Nothing Then
                Dim dataSca As Date = Trim(strDataScadenza)
                sb_condizWhere.Append(" AND  MovimentazioneArticoli.Scadenza = '" & FormattaDataISO(dataSca) & "'")
            End If
        End If
        strSQL = "SELECT  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                 " MovimentazioneArticoli.categoria,  MovimentazioneArticoli.SerialeLotto, " &
                 "SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) AS Giacenza, " &
                 "MIN( MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                 "MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli " &
                 "FROM  MovimentazioneArticoli " &
                 "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo " &
                 "WHERE  ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND  ARTICOLI.IDTipologiaArticolo = '" & intIDTipologiaArt & "' " &
                 sb_condizWhere.ToString.Substring(0) &
                 " GROUP BY  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI.IDcategorie,  ARTICOLI.UM, " &
                 " MovimentazioneArticoli.SerialeLotto,  MovimentazioneArticoli.categoria,  ARTICOLI.IDArticolo " &
                 " HAVING (SUM( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato) <> 0)"
        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "ARTICOLI")
        ' The DataSet is filled only to count its rows. Fill adds the named table even for an
        ' empty result, so Tables(0) is present and a count of 0 is returned.
        conta = myDS.Tables(0).Rows.Count
        myConn.Close()
        Return conta
    End Function

    ''' <summary>
    ''' Returns the earliest DataProduzioneLotto among typology 2 lot movements, for one article or
    ''' for all articles when intIDArt is 0. The condition Caricato - Scaricato &lt;&gt; 0 is tested
    ''' on each movement row, not on the lot's net balance. The date reaches the String result
    ''' through implicit conversion, so its text follows the current culture, and Nothing means no
    ''' matching movement.
    ''' </summary>
    Public Function DS_FiltraDataProdMINLotti(intIDArt As Int32) As String
        Dim lettoScad As String
        Dim strSQL As String
        Dim sb_condizWhereAND As New Text.StringBuilder
        If intIDArt <> Nothing Then
            sb_condizWhereAND.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
        End If

        strSQL = "SELECT MIN( MovimentazioneArticoli.DataProduzioneLotto) AS DataProduzioneLotto FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo" &
                " WHERE ( ARTICOLI.IDTipologiaArticolo = 2) AND " &
                "( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND ( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato <> 0) " &
                sb_condizWhereAND.ToString.Substring(0)
        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "ARTICOLI")
        myConn.Close()

        ' MIN without GROUP BY always yields exactly one row, so the loop body runs once. A NULL
        ' minimum, meaning no matching movement, becomes Nothing.
        For i As Int32 = 0 To myDS.Tables(0).Rows.Count - 1
            If myDS.Tables(0).Rows(i)("DataProduzioneLotto") Is DBNull.Value Then
                lettoScad = Nothing
            Else
                lettoScad = myDS.Tables(0).Rows(i)("DataProduzioneLotto")
            End If
        Next

        Return lettoScad

    End Function

    ''' <summary>
    ''' Runs the same query shape as DS_FiltraDataProdMINLotti but takes the minimum of Scadenza. It
    ''' returns the earliest expiry among typology 2 lot movements with a non-zero row balance as
    ''' culture-formatted text, or Nothing when there is none.
    ''' </summary>
    Public Function DS_FiltraDataMINLotti(intIDArt As Int32) As String
        Dim lettoScad As String
        Dim strSQL As String
        Dim sb_condizWhereAND As New Text.StringBuilder
        If intIDArt <> Nothing Then
            sb_condizWhereAND.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
        End If

        strSQL = "SELECT MIN( MovimentazioneArticoli.Scadenza) AS Scadenza FROM  MovimentazioneArticoli " &
                "INNER JOIN  ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo" &
                " WHERE ( ARTICOLI.IDTipologiaArticolo = 2) AND " &
                "( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND ( MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato <> 0) " &
                sb_condizWhereAND.ToString.Substring(0)

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "ARTICOLI")
        myConn.Close()

        For i As Int32 = 0 To myDS.Tables(0).Rows.Count - 1
            If myDS.Tables(0).Rows(i)("Scadenza") Is DBNull.Value Then
                lettoScad = Nothing
            Else
                lettoScad = myDS.Tables(0).Rows(i)("Scadenza")
            End If
        Next

        Return lettoScad

    End Function

    ''' <summary>
    ''' Returns the lowest IDMovArticoli among typology 2 lot movements whose row balance is
    ''' non-zero. The search can be narrowed to one article and, for typology 2, to one exact expiry
    ''' date. The Int32 is returned through the String result type, so no match yields "0".
    ''' </summary>
    Public Function DS_FiltraIDMovimentoMINLotti(intIDArt As Int32, strDataScadenza As String, intIDTipologiaArt As Int32) As String
        Dim sb_condizWhereAND As New Text.StringBuilder
        If intIDArt <> Nothing Then
            sb_condizWhereAND.Append(" AND  ARTICOLI.IDArticolo = '" & intIDArt & "'")
        End If
        ' The date condition is added only when the caller passes typology 2, whereas the query
        ' itself always restricts ARTICOLI to typology 2.
        If intIDTipologiaArt = 2 Then
            If strDataScadenza <> Nothing Then
                Dim dataSca As Date = Trim(strDataScadenza)
                sb_condizWhereAND.Append(" AND  MovimentazioneArticoli.Scadenza = '" & FormattaDataISO(dataSca) & "'")
            End If
        End If

        Dim strSQL As String = "SELECT MIN( MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli FROM  " &
               " MovimentazioneArticoli INNER JOIN  " &
               " ARTICOLI ON  MovimentazioneArticoli.IDArticolo =  ARTICOLI.IDArticolo" &
               " WHERE  ( ARTICOLI.IDTipologiaArticolo = 2) AND ( MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND (" &
               " MovimentazioneArticoli.Caricato -  MovimentazioneArticoli.Scaricato <> 0) " &
               sb_condizWhereAND.ToString.Substring(0)

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet
        Dim rtnID As Int32

        myConn.Open()
        myAdapter.Fill(myDS, "MovimentazioneArticoli")
        myConn.Close()

        For i As Int32 = 0 To myDS.Tables(0).Rows.Count - 1
            If myDS.Tables(0).Rows(i)("IDMovArticoli") Is DBNull.Value Then
                rtnID = 0
            Else
                rtnID = myDS.Tables(0).Rows(i)("IDMovArticoli")
            End If
        Next

        Return rtnID

    End Function

    ''' <summary>
    ''' Loads every column of the document types whose Abilitato flag is true into a table named
    ''' TipoDocumento.
    ''' </summary>
    Public Function DSTipoDocumenti() As DataSet
        Dim StrSQL As String
        StrSQL = "SELECT * FROM TipoDocumento WHERE Abilitato = 'True' "

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(StrSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TipoDocumento")
        myConn.Close()
        Return myDS
    End Function

    ''' <summary>
    ''' Lists the documents included in a generated document. Detail rows of intIDDocGenerato are
    ''' joined to the header of each included document through IDDocIncluso. The GROUP BY over all
    ''' returned columns collapses detail rows that point to the same included document into one
    ''' row, and HAVING then keeps only the requested generated document.
    ''' </summary>
    Public Function DSTabDocGenerati(intIDDocGenerato As Int32, intIDTipoDocGenerato As Int32) As DataSet
        Dim strSQL As String = "SELECT B.IDDocumento, B.IDTipoDocumento, A.RagSociale_Nominativo, A.DataDocumento, " & _
                            "A.Numerazione, B.IDDocIncluso, B.IDTipoDocIncluso, A.IDAnagrafica, A.DescrizioneDoc, " & _
                             "A.NettoAPagare  " & _
                            "FROM TabDocumenti AS A INNER JOIN " & _
                            "TabDocumenti_Dettaglio AS B ON B.IDDocIncluso = A.IDDocumento  " & _
                            "GROUP BY A.IDDocGenerato, A.Numerazione, A.IDAnagrafica, A.DescrizioneDoc, " & _
                            "A.DataDocumento, A.NettoAPagare, A.RagSociale_Nominativo, B.IDDocumento, " & _
                            "B.IDTipoDocumento, B.IDDocIncluso, B.IDTipoDocIncluso  " & _
                            "HAVING (B.IDDocumento = '" & intIDDocGenerato & "')"
        Return cl._DataSet(strSQL, "TabDocumenti")
    End Function

    ''' <summary>
    ''' Returns the detail lines of one document of one type, leaving out lines whose IDArticolo is
    ''' 0.
    ''' </summary>
    Public Function DSRecupera_DocGenerati(intIDDoc As Int32, intIDTipo As Int32) As DataSet
        Dim strSQL As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' AND IDTipoDocumento = '" & intIDTipo & "' AND IDArticolo <> 0 "

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti_Dettaglio")
        myConn.Close()
        Return myDS
    End Function

    ''' <summary>
    ''' Returns detail lines with a non-zero QtaDaConsegnare for one document, optionally only the
    ''' selected ones. The constant condition IDRiga &lt;&gt; 0 lets every optional fragment begin
    ''' with AND. When strintIDDoc is empty the quantity condition disappears with the document
    ''' filter, so lines of every document are returned.
    ''' </summary>
    Public Function DS_DettagliOrdiniNonEvasi(strintIDDoc As String, _
                                                 rigaSelezionata As Boolean) As DataSet
        Dim sb_where As New Text.StringBuilder

        If strintIDDoc <> Nothing Then
            ' Non-numeric document text makes Convert.ToInt32 throw before any query runs.
            Dim intIDDoc As Int32 = Convert.ToInt32(strintIDDoc)
            sb_where.Append(" AND IDDocumento = '" & intIDDoc & "' AND QtaDaConsegnare <> 0 ")
        End If
        If rigaSelezionata = True Then
            sb_where.Append(" AND  selezionato = 1 ")
        End If

        Dim strSQL As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDRiga <> 0 " & sb_where.ToString.Substring(0)

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti_Dettaglio")
        myConn.Close()
        Return myDS

    End Function
    ''' <summary>
    ''' Works like DS_DettagliOrdiniNonEvasi but without the quantity condition. It returns all
    ''' detail lines of one document, or of every document when strintIDDoc is empty, optionally
    ''' only the selected ones.
    ''' </summary>
    Public Function DSTabDocumenti_Dettaglio(strintIDDoc As String, _
                                                 rigaSelezionata As Boolean) As DataSet
        Dim sb_where As New Text.StringBuilder

        If strintIDDoc <> Nothing Then
            Dim intIDDoc As Int32 = Convert.ToInt32(strintIDDoc)
            sb_where.Append(" AND IDDocumento = '" & intIDDoc & "'")
        End If
        If rigaSelezionata = True Then
            sb_where.Append(" AND  selezionato = 1 ")
        End If

        Dim strSQL As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDRiga <> 0 " & sb_where.ToString.Substring(0)

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti_Dettaglio")
        myConn.Close()
        Return myDS

    End Function

    ''' <summary>
    ''' Loads the single detail row with the given IDRiga.
    ''' </summary>
    Public Function DSTabDocDettaglioPerIDRiga(intIDRiga As Int32) As DataSet
        Dim sb_where As New Text.StringBuilder

        Dim strSQL As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDRiga = '" & intIDRiga & "'"

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti_Dettaglio")
        myConn.Close()
        Return myDS

    End Function

    ''' <summary>
    ''' Loads the header row of one document by IDDocumento.
    ''' </summary>
    Public Function DSTabDocumenti(intintIDDoc As Int32) As DataSet

        Dim strSQL As String = "SELECT * FROM  TabDocumenti WHERE IDDocumento = '" & intintIDDoc & "'"

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti")
        myConn.Close()
        Return myDS

    End Function

    ''' <summary>
    ''' Builds the document archive query from many optional filters, each appended as an AND
    ''' fragment after the fixed condition IDDocumento &gt; '0'. Text filters are prefix LIKEs on
    ''' Apici-escaped, trimmed values. Numeric text such as strIDAnagrafica or strIDUtente must
    ''' convert with Convert.ToInt32, which throws on non-numeric input. Each document is joined to
    ''' its TabElencoFatturePA row, if it has one, to return the XML status flags and status_desc.
    ''' </summary>
    Public Function DSArchivioDocumenti(intIDTipoDoc As Integer, StrPeriodo As String, strNominativo As String, strNumDoc As String, _
                                    strData As String, Data_Inizio As Date, Data_fine As Date, intAnnoSelezionato As Integer, _
                                    intIDOrdinamento As Int32, strVisDocInclusi As String, strIDAnagrafica As String, _
                                    strNumDocRicevuto As String, strIDUtente As String, strIDCassa As String, _
                                    strOrdiniNonEvasi As String, strStatoPagamento As String, strIDCentroDiCosto As Integer, _
                                    strMarca As String, strModello As String, strTarga As String, strTelaio As String, _
                                    strCausale As String, strFiltraXTipoDocEData_FormAnagrafica As String, _
                                    strLibero1 As String, strLibero2 As String, strLibero3 As String, strStatoLavoro As String, _
                                    strFiltroXMLInviato As String, strFIltroXMLCreato As String, strFIltroXMLConsegnato As String) As DataSet
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strOrdinamento As String
        ' These locals are read from DataNow at each call, so the GiornoCorr and MeseCorr filters
        ' here use the current date rather than the module-level values.
        Dim giornoCorr As Int32 = DataNow.Day
        Dim intMeseCorr As Int32 = DataNow.Month
        Dim intAnnoCorr As Int32 = DataNow.Year

        ' The free fields match by prefix: "AB" finds "ABC" but not "XAB".
        If strLibero1 <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Libero1 LIKE '" & Trim(Apici(strLibero1)) & "%'")
        End If
        If strLibero2 <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Libero2 LIKE '" & Trim(Apici(strLibero2)) & "%'")
        End If
        If strLibero3 <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Libero3 LIKE '" & Trim(Apici(strLibero3)) & "%'")
        End If

        ' Only the two exact words filter on payment. Any other value, Nothing included, returns
        ' both paid and unpaid documents.
        If strStatoPagamento = "Saldate" Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Pagato = 1 ")
        ElseIf strStatoPagamento = "NonSaldate" Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Pagato = 0 ")
        End If

        ' Marca, ModelloAutomezzo, Targa and Telaio use the same trimmed prefix LIKE as the free
        ' fields.
        If strMarca <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Marca LIKE '" & Trim(Apici(strMarca)) & "%'")
        End If
        If strModello <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.ModelloAutomezzo LIKE '" & Trim(Apici(strModello)) & "%'")
        End If
        If strTarga <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Targa LIKE '" & Trim(Apici(strTarga)) & "%'")
        End If
        If strTelaio <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.Telaio LIKE '" & Trim(Apici(strTelaio)) & "%'")
        End If

        ' CausaleTrasporto must match exactly, not as a prefix, and is not trimmed.
        If strCausale <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.CausaleTrasporto = '" & Apici(strCausale) & "'")
        End If

        ' StrPeriodo selects one date condition. GiornoCorr and MeseCorr compare date parts
        ' separately, so on 5 March 2024 GiornoCorr keeps documents whose day, month and year
        ' parts are 5, 3 and 2024. PerDate and PerDateFattFornitore use inclusive ISO bounds, and
        ' any other value adds no date condition.
        Select Case StrPeriodo
            Case Is = "GiornoCorr"
                sb_condizWhereAND.Append(" AND DATEPART(DAY, TabDocumenti.DataDocumento) = '" & giornoCorr & _
                                "' AND DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & _
                                "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "'")

            Case Is = "MeseCorr"
                sb_condizWhereAND.Append(" AND DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & _
                                "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "'")

            Case Is = "PerAnno"
                sb_condizWhereAND.Append(" AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoSelezionato & "'")

            Case Is = "PerDate"
                sb_condizWhereAND.Append(" AND TabDocumenti.DataDocumento >= '" & FormattaDataISO(Data_Inizio) & "' AND " & _
                                                "TabDocumenti.DataDocumento <= '" & FormattaDataISO(Data_fine) & "'")

            Case Is = "PerDateFattFornitore"
                sb_condizWhereAND.Append(" AND TabDocumenti.DataFattFornitore >= '" & FormattaDataISO(Data_Inizio) & "' AND " & _
                                                "TabDocumenti.DataFattFornitore <= '" & FormattaDataISO(Data_fine) & "'")
        End Select

        ' When the caller supplies a ready-made fragment, it replaces this block's date and
        ' customer conditions and is appended verbatim, so it must begin with " AND".
        If strFiltraXTipoDocEData_FormAnagrafica = Nothing Then
            Select Case StrPeriodo
                Case Is = "GiornoCorr"
                    sb_condizWhereAND.Append(" AND DATEPART(DAY, TabDocumenti.DataDocumento) = '" & giornoCorr & _
                                    "' AND DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & _
                                    "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "'")

                Case Is = "MeseCorr"
                    sb_condizWhereAND.Append(" AND DATEPART(month, TabDocumenti.DataDocumento) = '" & intMeseCorr & _
                                    "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoCorr & "'")

                Case Is = "PerAnno"
                    sb_condizWhereAND.Append(" AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoSelezionato & "'")

                Case Is = "PerDate"
                    sb_condizWhereAND.Append(" AND TabDocumenti.DataDocumento >= '" & FormattaDataISO(Data_Inizio) & "' AND " & _
                                                    "TabDocumenti.DataDocumento <= '" & FormattaDataISO(Data_fine) & "'")

                Case Is = "PerDateFattFornitore"
                    sb_condizWhereAND.Append(" AND TabDocumenti.DataFattFornitore >= '" & FormattaDataISO(Data_Inizio) & "' AND " & _
                                                    "TabDocumenti.DataFattFornitore <= '" & FormattaDataISO(Data_fine) & "'")
            End Select

            ' A customer ID given here must be numeric text, or Convert.ToInt32 throws.
            If strIDAnagrafica <> Nothing Or Len2(strIDAnagrafica) <> 0 Then
                Dim intIDAnagrafica As Int32 = Convert.ToInt32(strIDAnagrafica)
                sb_condizWhereAND.Append(" AND TabDocumenti.IDAnagrafica = '" & intIDAnagrafica & "'")
            End If
        Else
            sb_condizWhereAND.Append(strFiltraXTipoDocEData_FormAnagrafica)
        End If

        ' Documents are filtered by work state unless the value is empty or the "*Tutte*"
        ' sentinel. The value must otherwise match StatoSchedaIntervento exactly after trimming.
        If strStatoLavoro <> Nothing And strStatoLavoro <> "*Tutte*" Then
            sb_condizWhereAND.Append(" AND TabDocumenti.StatoSchedaIntervento = '" & Trim(Apici(strStatoLavoro)) & "'")
        End If

        If strNominativo <> Nothing Then

            sb_condizWhereAND.Append(" AND TabDocumenti.RagSociale_Nominativo LIKE '" & Trim(Apici(strNominativo)) & "%'")

        End If

        ' This customer condition runs on every path, so even when a caller fragment is used the
        ' list stays limited to the given customer.
        If strIDAnagrafica <> Nothing Then

            Dim intIDAnagrafica As Int32 = Convert.ToInt32(strIDAnagrafica)
            sb_condizWhereAND.Append(" AND TabDocumenti.IDAnagrafica = '" & intIDAnagrafica & "'")

        End If
        ' strIDUtente must be numeric text when present.
        If strIDUtente <> Nothing Then

            Dim intIDUtente As Int32 = Convert.ToInt32(strIDUtente)
            sb_condizWhereAND.Append(" AND TabDocumenti.IDUtente = '" & intIDUtente & "'")

        End If

        ' IDCassa is compared as a text prefix, so "CASSA1" also matches "CASSA10".
        If strIDCassa <> Nothing Then

            sb_condizWhereAND.Append(" AND TabDocumenti.IDCassa LIKE '" & Trim(Apici(strIDCassa)) & "%'")

        End If
        ' strIDCentroDiCosto is an Integer, so comparing it with Nothing tests for 0. Trim turns
        ' the number into text for a prefix LIKE, which means 4 also matches 40 and 41.
        If strIDCentroDiCosto <> Nothing Then

            sb_condizWhereAND.Append(" AND TabDocumenti.IDCentroDiCosto LIKE '" & Trim(strIDCentroDiCosto) & "%'")

        End If

        If strNumDoc <> Nothing Then

            ' The numbering matches anywhere in the string, so "12" also finds "112/A".
            sb_condizWhereAND.Append(" AND TabDocumenti.Numerazione LIKE '%" & Trim(Apici(strNumDoc)) & "%'")

        End If

        ' The comparison with Nothing tests for 0, so type 0 returns every document type.
        If intIDTipoDoc <> Nothing Then
            sb_condizWhereAND.Append(" AND TabDocumenti.TipoDocumento = '" & intIDTipoDoc & "'")
        End If

        ' The received-number filter targets a different column for each document type: types 3,
        ' 10 and 13 use NumFattFornitore, type 11 uses NumDDT and type 5 uses RifOrdine. Type 12
        ' and all other types ignore the value.
        If strNumDocRicevuto <> Nothing Then
            Select Case intIDTipoDoc
                Case Is = 12
                Case Is = 3, 10, 13
                    sb_condizWhereAND.Append(" AND TabDocumenti.NumFattFornitore LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")
                Case Is = 11
                    sb_condizWhereAND.Append(" AND TabDocumenti.NumDDT LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")
                Case Is = 5
                    sb_condizWhereAND.Append(" AND TabDocumenti.RifOrdine LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")

            End Select
        End If

        ' For types 4 and 5, "VisOrdiniNonEvasi" keeps only rows whose Evaso is NULL. For every
        ' other type, a non-empty strVisDocInclusi keeps only rows whose IDDocGenerato is 0.
        If intIDTipoDoc = 4 Or intIDTipoDoc = 5 Then
            If strOrdiniNonEvasi = "VisOrdiniNonEvasi" Then
                sb_condizWhereAND.Append(" AND (TabDocumenti.Evaso IS NULL) ")

            ElseIf strOrdiniNonEvasi = "VisOrdiniEvasiENon" Then

            End If
        Else
            If strVisDocInclusi <> Nothing Then
                sb_condizWhereAND.Append(" AND TabDocumenti.IDDocGenerato = 0 ")
            End If
        End If
        'SCELTA XML
        If strFiltroXMLInviato = "XMLInviato_SI" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLInviato = 'True' ")
        ElseIf strFiltroXMLInviato = "XMLInviato_NO" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLInviato = 'False' ")
        End If
        If strFIltroXMLCreato = "XMLCreato_SI" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLGenerato = 'True' ")
        ElseIf strFIltroXMLCreato = "XMLCreato_NO" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLGenerato = 'False' ")
        End If
        If strFIltroXMLConsegnato = "XMLConsegnato_SI" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLConsegnato = 'True' ")
        ElseIf strFIltroXMLConsegnato = "XMLConsegnato_NO" Then
            sb_condizWhereAND.Append(" AND TabElencoFatturePA.XMLConsegnato = 'False' ")
        End If

        ' Sorts 0 and 1 order by date and then number, ascending or descending. They use the
        ' supplier invoice columns for types 3, 10 and 13 and the delivery-note columns for type
        ' 11. Sorts 2 and 3 put the number first, and 4 sorts by name. Any other value leaves
        ' strOrdinamento as Nothing, which concatenates as empty, so no ORDER BY is written.
        Select Case intIDOrdinamento
            Case 0
                If intIDTipoDoc = 3 Or intIDTipoDoc = 10 Or intIDTipoDoc = 13 Then
                    strOrdinamento = " ORDER BY TabDocumenti.DataFattFornitore, TabDocumenti.NumFattFornitore"
                ElseIf intIDTipoDoc = 11 Then
                    strOrdinamento = " ORDER BY TabDocumenti.DataDDT, TabDocumenti.NumDDT"
                Else
                    strOrdinamento = " ORDER BY TabDocumenti.DataDocumento, TabDocumenti.NumeroDocumento"
                End If
            Case 1
                If intIDTipoDoc = 3 Or intIDTipoDoc = 10 Or intIDTipoDoc = 13 Then
                    strOrdinamento = " ORDER BY TabDocumenti.DataFattFornitore DESC, TabDocumenti.NumFattFornitore DESC"
                ElseIf intIDTipoDoc = 11 Then
                    strOrdinamento = " ORDER BY TabDocumenti.DataDDT DESC, TabDocumenti.NumDDT DESC"
                Else
                    strOrdinamento = " ORDER BY TabDocumenti.DataDocumento DESC, TabDocumenti.NumeroDocumento DESC"
                End If
            Case 2
                strOrdinamento = " ORDER BY TabDocumenti.NumeroDocumento, TabDocumenti.DataDocumento"
            Case 3
                strOrdinamento = " ORDER BY TabDocumenti.NumeroDocumento DESC, TabDocumenti.DataDocumento DESC"
            Case 4
                strOrdinamento = " ORDER BY TabDocumenti.RagSociale_Nominativo"
        End Select

        ' AGGIUNTO TOKEN FATTUREPA
        Dim bytStatusEsist As Byte = verificaEsistColonnaInDB("TabElencoFatturePA", "token")
        ' When verificaEsistColonnaInDB returns 0, the token, status and status_desc columns are
        ' added and set to '' on existing rows. Once the token column exists this block is
        ' skipped. It must run before the SELECT below, which reads status_desc.
        If bytStatusEsist = 0 Then
            CreaColonnaInDB("TabElencoFatturePA", "token", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [token] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status_desc", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status_desc] = ''")
        End If

        'AGGIUNTO TABELLA xml fatture pa per vedere se xml già inviato
        Dim strSQL As String = "SELECT TabDocumenti.*, TabElencoFatturePA.XMLInviato, TabElencoFatturePA.XMLGenerato, TabElencoFatturePA.XMLConsegnato, TabElencoFatturePA.status_desc " & _
"FROM TabDocumenti LEFT OUTER JOIN TabElencoFatturePA ON TabDocumenti.IDDocumento = TabElencoFatturePA.IDDocumento WHERE TabDocumenti.IDDocumento >'0' " & _
                sb_condizWhereAND.ToString.Substring(0) & strOrdinamento

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet
        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti")
        myConn.Close()

        Return myDS

    End Function

    ''' <summary>
    ''' Returns the detail lines of one document ordered by nPos. When intIDDoc is 0 no WHERE is
    ''' written, and the lines of every document come back in nPos order.
    ''' </summary>
    Public Function DSDettaglioDoc(intIDDoc As Int32) As DataSet
        Dim sb_condizWhere As New Text.StringBuilder

        If intIDDoc <> Nothing Then
            sb_condizWhere.Append("WHERE IDDocumento = '" & intIDDoc & "'")
        End If

        Dim strSQL As String = "SELECT * FROM  TabDocumenti_Dettaglio " & sb_condizWhere.ToString.Substring(0) & " ORDER BY nPos"
        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabDocumenti_Dettaglio")
        myConn.Close()
        Return myDS

    End Function

    ''' <summary>
    ''' Reads Prezzo for an article in one price list. SQL_RecuperaPrezzoBaseDaIndiceInTabella runs
    ''' the same query with its two arguments in the opposite order.
    ''' </summary>
    Public Function SQL_RicavaPrzListino(intIDart As Int32, intIDListino As Int32) As Decimal
        Dim strSQL As String

        strSQL = "SELECT Prezzo FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDart & "' AND IDListino = '" & intIDListino & "'"

        Return cl._sqlScalar_dec(strSQL)
    End Function

    ''' <summary>
    ''' Reads PrezzoIvato for the same article and price-list pair as SQL_RicavaPrzListino.
    ''' </summary>
    Public Function SQL_RicavaPrzListinoIvato(intIDart As Int32, intIDListino As Int32) As Decimal
        Dim strSQL As String

        strSQL = "SELECT PrezzoIvato FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDart & "' AND IDListino = '" & intIDListino & "'"

        Return cl._sqlScalar_dec(strSQL)
    End Function

    ''' <summary>
    ''' Returns the list price when a TabListiniPrezzi row exists for the article and list, and 0
    ''' otherwise. Returning Nothing from a Decimal function yields 0, and after an exception is
    ''' printed the function ends without Return, which also yields 0. A stored price of 0 therefore
    ''' looks the same as a missing row.
    ''' </summary>
    Public Function ver_EsistPrZListino(intIDart As Int32, intIDListino As Int32) As Decimal
        Dim strSQL_Esist As String = " SELECT COUNT(*) AS articoli " & _
                                     "FROM  TabListiniPrezzi " & _
                                     "WHERE IDArticolo = '" & intIDart & "' AND IDListino = '" & intIDListino & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL_Esist, myConnessione)

            Try
                myConnessione.Open()
                Dim contaRec As Int32 = Convert.ToInt32(myCommand.ExecuteScalar)
                If contaRec = 0 Then
                    Return Nothing
                Else
                    Return SQL_RicavaPrzListino(intIDart, intIDListino)
                End If
            Catch MyEx As Exception
                Console.WriteLine(MyEx.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads the SelezionataIVA flag of a contact. SQL_IDCodIvaArt uses it to decide where the VAT
    ''' code comes from.
    ''' </summary>
    Public Function SQL_VerifIvaPredefNominativo(intIDNominativo As Int32) As Boolean
        Dim strSQL As String = "SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDNominativo & "'"
        Return cl.sqlScalar_bit(strSQL)
    End Function

    ''' <summary>
    ''' Returns the contact's own IDCodiceIva when SQL_VerifIvaPredefNominativo is True for that
    ''' contact, and the article's IDCodiceIva otherwise.
    ''' </summary>
    Public Function SQL_IDCodIvaArt(intIDart As Int32, intIDNominativo As Int32) As Int32
        Dim strSQL As String
        Dim intIDCodIva As Int32

        If SQL_VerifIvaPredefNominativo(intIDNominativo) = True Then
            strSQL = "SELECT IDCodiceIva FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDNominativo & "'"
            intIDCodIva = cl._sqlScalar_int(strSQL, Nothing)
        Else
            strSQL = "SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & intIDart & "'"
            intIDCodIva = cl._sqlScalar_int(strSQL, Nothing)
        End If
        Return intIDCodIva

    End Function

    ''' <summary>
    ''' Builds sales statistics from outgoing movements, meaning rows with Caricato = 0 and
    ''' IDTipoDoc &lt;&gt; 0, joined to their articles. Results come either as one row per movement
    ''' or summed per article and warehouse, and also per customer when one is given. The filter
    ''' fragments start with AND and follow the join's ON condition directly, because no WHERE is
    ''' written; for an INNER JOIN this filters the same rows a WHERE would. strTopNumRec is
    ''' inserted right after SELECT, for example "TOP (100)", or left empty.
    ''' </summary>
    Public Function DSStatisticheVendita(StrPeriodo As String, strNominativo As String, strIDAnagrafica As String, _
                                         strDescrizionaArt As String, strIDCategoria As String, _
                                         strData As String, Data_Inizio As Date, Data_fine As Date, _
                                         strTopNumRec As String, cercaArtPerPrimaLettera As Boolean, _
                                         bitRaggruppaDati As Boolean, strCodArt As String, _
                                         cercaArtPerPrimaLetteraCodArt As Boolean, intIDMag As Int32, strOrdinamento As String, strCodArtSost As String) As DataSet
        Dim sb_condizWhere As New Text.StringBuilder
        Dim strSQL As String

        ' The comparison with Nothing tests for 0, so warehouse 0 covers every warehouse.
        If intIDMag <> Nothing Then
            sb_condizWhere.Append(" AND IDMagazzino = '" & intIDMag & "'")
        End If

        ' GiornoCorr and MeseCorr here read the module-level date fields set when the module was
        ' first initialized. PerAnno adds no condition at all.
        Select Case StrPeriodo
            Case Is = "GiornoCorr"
                sb_condizWhere.Append(" AND DATEPART(DAY, DataOperazione) = '" & giornoCorr & _
                                "' AND DATEPART(month, DataOperazione) = '" & intMeseCorr & _
                                "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'")

            Case Is = "MeseCorr"
                sb_condizWhere.Append(" AND DATEPART(month, DataOperazione) = '" & intMeseCorr & _
                                "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'")

            Case Is = "PerAnno"

            Case Is = "PerDate"
                sb_condizWhere.Append("WHERE DataOperazione >= '" & FormattaDataISO(Data_Inizio) & "' AND " & _
                                                "DataOperazione <= '" & FormattaDataISO(Data_fine) & "'")
        End Select

        ' A customer ID given here must be numeric text, or Convert.ToInt32 throws.
        If strIDAnagrafica <> Nothing Then
            Dim intIDAnagrafica As Int32 = Convert.ToInt32(strIDAnagrafica)
            sb_condizWhere.Append(" AND MovimentazioneArticoli.IDAnagrafica = '" & intIDAnagrafica & "'")
        End If

        ' Trim returns "" for Nothing, and "" equals Nothing in a VB string comparison, so blank
        ' input skips the code filter.
        If Trim(strCodArt) <> Nothing Then
            If cercaArtPerPrimaLetteraCodArt = True Then
                sb_condizWhere.Append(" AND ARTICOLI.CodiceArticolo LIKE '" & Trim(Apici(strCodArt)) & "%'")
            Else
                sb_condizWhere.Append(" AND ARTICOLI.CodiceArticolo LIKE '%" & Trim(Apici(strCodArt)) & "%'")
            End If
        End If

        ' The substitute-code filter shares cercaArtPerPrimaLetteraCodArt with the main code
        ' filter, so both use prefix matching or both match anywhere.
        If Trim(strCodArtSost) <> Nothing Then
            If cercaArtPerPrimaLetteraCodArt = True Then
                sb_condizWhere.Append(" AND ARTICOLI.CodiceArtSostituito LIKE '" & Trim(Apici(strCodArtSost)) & "%'")
            Else
                sb_condizWhere.Append(" AND ARTICOLI.CodiceArtSostituito LIKE '%" & Trim(Apici(strCodArtSost)) & "%'")
            End If
        End If

        If Trim(strDescrizionaArt) <> Nothing Then
            If cercaArtPerPrimaLettera = True Then
                sb_condizWhere.Append(" AND ARTICOLI.Descrizione LIKE '" & Trim(Apici(strDescrizionaArt)) & "%'")
            Else
                sb_condizWhere.Append(" AND ARTICOLI.Descrizione LIKE '%" & Trim(Apici(strDescrizionaArt)) & "%'")
            End If
        End If

        ' A category ID given here must be numeric text, or Convert.ToInt32 throws.
        If strIDCategoria <> Nothing Then
            Dim intIDCategoria As Int32 = Convert.ToInt32(strIDCategoria)
            sb_condizWhere.Append(" AND ARTICOLI.IDcategorie = '" & intIDCategoria & "'")
        End If

        ' A value not listed here is left unchanged and appended verbatim at the end of the query,
        ' so callers must pass one of the four labels, an ORDER BY clause or an empty string.
        ' Sorting by date applies only to ungrouped results, and sorting by name only when a
        ' customer ID is given.
        Select Case strOrdinamento
            Case Is = "Descrizione"
                strOrdinamento = "ORDER BY ARTICOLI.Descrizione"

            Case Is = "Codice Articolo"
                strOrdinamento = "ORDER BY ARTICOLI.CodiceArticolo"

            Case Is = "Data Operazione"
                If bitRaggruppaDati = False Then
                    strOrdinamento = "ORDER BY MovimentazioneArticoli.DataOperazione"
                Else
                    strOrdinamento = Nothing
                End If

            Case Is = "Rag.Sociale"
                If strIDAnagrafica <> Nothing Then
                    strOrdinamento = "ORDER BY MovimentazioneArticoli.RagSociale_DescNominativo"
                Else
                    strOrdinamento = Nothing
                End If
        End Select

        ' The grouped branches sum the loaded, unloaded and amount columns. The customer branch
        ' also groups by IDAnagrafica and name, so each article appears once per customer and
        ' warehouse.
        If bitRaggruppaDati = True Then                                 'qui devo gestire i raggruppamenti
            If strIDAnagrafica <> Nothing Then
                strSQL = "SELECT " & Apici(strTopNumRec) & "  ARTICOLI.IDArticolo,  ARTICOLI.Barcode,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione, " &
                 " ARTICOLI.UM,  ARTICOLI.PrezzoFornitore,  ARTICOLI.PrezzoFornitoreIvato,  ARTICOLI.QtàDisponibile, " &
                 "SUM( MovimentazioneArticoli.Caricato) AS Caricato, " &
                 "SUM( MovimentazioneArticoli.Scaricato) AS Scaricato, " &
                 " ARTICOLI.IDcategorie,  MovimentazioneArticoli.IDMagazzino, " &
                 "SUM( MovimentazioneArticoli.ImportoTotale) AS ImportoTotVenduto, " &
                 "SUM( MovimentazioneArticoli.ImportoTotIvato) AS ImpTotVendutoIvato ,  " &
                 "MovimentazioneArticoli.IDAnagrafica,  MovimentazioneArticoli.RagSociale_DescNominativo " &
                 "FROM  ARTICOLI" &
                 " INNER JOIN  MovimentazioneArticoli ON  ARTICOLI.IDArticolo =  MovimentazioneArticoli.IDArticolo" &
                 " " & sb_condizWhere.ToString.Substring(0) &
                 "AND Caricato = 0 AND  MovimentazioneArticoli.IDTipoDoc <> 0" &
                 "GROUP BY  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione, " &
                 " ARTICOLI.UM,  ARTICOLI.PrezzoFornitore,  ARTICOLI.PrezzoFornitoreIvato, " &
                 " ARTICOLI.Barcode, " &
                 " ARTICOLI.QtàDisponibile,  ARTICOLI.IDcategorie,  MovimentazioneArticoli.IDMagazzino , " &
                 " MovimentazioneArticoli.IDAnagrafica,  MovimentazioneArticoli.RagSociale_DescNominativo " &
                 strOrdinamento
            Else
                strSQL = "SELECT " & Apici(strTopNumRec) & "  ARTICOLI.IDArticolo,  ARTICOLI.Barcode,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione, " &
                 " ARTICOLI.UM,  ARTICOLI.PrezzoFornitore,  ARTICOLI.PrezzoFornitoreIvato,  ARTICOLI.QtàDisponibile, " &
                 "SUM( MovimentazioneArticoli.Caricato) AS Caricato, " &
                 "SUM( MovimentazioneArticoli.Scaricato) AS Scaricato, " &
                 " ARTICOLI.IDcategorie,  MovimentazioneArticoli.IDMagazzino, " &
                 "SUM( MovimentazioneArticoli.ImportoTotale) AS ImportoTotVenduto, " &
                 "SUM( MovimentazioneArticoli.ImportoTotIvato) AS ImpTotVendutoIvato " &
                 "FROM  ARTICOLI" &
                 " INNER JOIN  MovimentazioneArticoli ON  ARTICOLI.IDArticolo =  MovimentazioneArticoli.IDArticolo" &
                 " " & sb_condizWhere.ToString.Substring(0) &
                 "AND Caricato = 0 AND  MovimentazioneArticoli.IDTipoDoc <> 0" &
                 "GROUP BY  ARTICOLI.IDArticolo,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione, " &
                 " ARTICOLI.UM,  ARTICOLI.PrezzoFornitore,  ARTICOLI.PrezzoFornitoreIvato, " &
                 " ARTICOLI.Barcode, " &
                 " ARTICOLI.QtàDisponibile,  ARTICOLI.IDcategorie,  MovimentazioneArticoli.IDMagazzino " &
                 strOrdinamento
            End If

        Else                                         ' qui li estraggo e NON devo gestire raggruppamenti
            ' The ungrouped branch returns each matching movement with its own date and
            ' counterpart name.
            strSQL = "SELECT " & Apici(strTopNumRec) & "  ARTICOLI.IDArticolo,  ARTICOLI.Barcode,  ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione, " &
                " ARTICOLI.UM,  ARTICOLI.PrezzoFornitore,  ARTICOLI.PrezzoFornitoreIvato,  ARTICOLI.QtàDisponibile, " &
                " MovimentazioneArticoli.Caricato,  MovimentazioneArticoli.Scaricato, " &
                " ARTICOLI.IDcategorie,  MovimentazioneArticoli.IDMagazzino, " &
                " MovimentazioneArticoli.ImportoTotale AS ImportoTotVenduto, " &
                " MovimentazioneArticoli.ImportoTotIvato AS ImpTotVendutoIvato, " &
                "  MovimentazioneArticoli.DataOperazione,  MovimentazioneArticoli.RagSociale_DescNominativo " &
                "FROM   ARTICOLI" &
                " INNER JOIN  MovimentazioneArticoli ON  ARTICOLI.IDArticolo =  MovimentazioneArticoli.IDArticolo" &
                " " & sb_condizWhere.ToString.Substring(0) &
                " AND ( MovimentazioneArticoli.Caricato = 0) AND ( MovimentazioneArticoli.IDTipoDoc <> 0) " &
                strOrdinamento

        End If

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "ARTICOLI")
        myConn.Close()

        Return myDS

    End Function

    ''' <summary>
    ''' Counts the ARTICOLI_AGENTE rows of one agent that have a matching article, by filling a
    ''' DataSet and reading its row count.
    ''' </summary>
    Public Function ContaElencoProvvSuArticoli(intID_Agente As Int32) As Int32

        Dim sb_Condizwhere As New Text.StringBuilder
        Dim strSQL As String
        strSQL = "SELECT   ARTICOLI_AGENTE.ID,  ARTICOLI_AGENTE.IDArticolo,  ARTICOLI_AGENTE.IDAgente, " & _
                 " ARTICOLI.CodiceArticolo,  ARTICOLI.Descrizione,  ARTICOLI_AGENTE.percProvv" & _
                 " FROM  ARTICOLI" & _
                 " INNER JOIN  ARTICOLI_AGENTE" & _
                 " ON  ARTICOLI.IDArticolo =  ARTICOLI_AGENTE.IDArticolo" & _
                 " WHERE ARTICOLI_AGENTE.IDAgente = '" & intID_Agente & "'"

        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "ARTICOLI_AGENTE")
        Dim contRec As Int32 = myDS.Tables(0).Rows.Count
        myConn.Close()

        Return contRec

    End Function

    ''' <summary>
    ''' Writes the supplier ID, supplier price and VAT-inclusive supplier price onto one article.
    ''' Prices are sent as quoted text with a dot as decimal separator.
    ''' </summary>
    Public Sub SQL_AggPrezzoListinoCostruttore(intIDArt As Int32, intIDForn As Int32,
                                               przAcqForn As Decimal, przAcqFornIvato As Decimal)

        Dim przForn As String = Convert.ToString(przAcqForn)
        Dim przFornIva As String = Convert.ToString(przAcqFornIvato)
        Dim strSQL As String

        Using myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        ' Convert.ToString formats decimals with the current culture and no group separators, so
        ' where the separator is a comma 12.5 arrives as "12,5". Replacing the comma gives "12.5",
        ' which SQL Server can read back as a number.
        przForn = przForn.Replace(",", ".")
        przFornIva = przFornIva.Replace(",", ".")

        strSQL = " UPDATE ARTICOLI" &
                "  SET [IDAnagraficaFornitore] = '" & intIDForn & "'," &
                "[PrezzoFornitore] = '" & przForn & "'," &
                "[PrezzoFornitoreIvato] = '" & przFornIva & "'" &
                " WHERE IDArticolo = '" & intIDArt & "'"

        Dim aggPrezzoListino As New SqlCommand(strSQL, myConnessione)
        aggPrezzoListino.ExecuteNonQuery()
        myConnessione.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Stores the discounted purchase prices and the three supplier discounts on one article and
    ''' also sets its supplier. All five decimals go through the same comma-to-dot conversion as in
    ''' SQL_AggPrezzoListinoCostruttore.
    ''' </summary>
    Public Sub SQL_AggPrzAcqScontatoESconti(intIDArt As Int32, intIDForn As Int32,
                                               PrzUnitarioAcquisto As Decimal, PrzUnitarioAcquistoivato As Decimal,
                                               Sc1Forn As Decimal, Sc2Forn As Decimal, Sc3Forn As Decimal)

        Dim strPrzUnitAcq As String = Convert.ToString(PrzUnitarioAcquisto)
        Dim strPrzUnitArqIva As String = Convert.ToString(PrzUnitarioAcquistoivato)
        Dim strSc1Acq As String = Convert.ToString(Sc1Forn)
        Dim strSc2Acq As String = Convert.ToString(Sc2Forn)
        Dim strSc3Acq As String = Convert.ToString(Sc3Forn)
        Dim strSQL As String

        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        strPrzUnitAcq = strPrzUnitAcq.Replace(",", ".")
        strPrzUnitArqIva = strPrzUnitArqIva.Replace(",", ".")
        strSc1Acq = strSc1Acq.Replace(",", ".")
        strSc2Acq = strSc2Acq.Replace(",", ".")
        strSc3Acq = strSc3Acq.Replace(",", ".")

        strSQL = " UPDATE ARTICOLI" &
                "  SET [IDAnagraficaFornitore] = '" & intIDForn & "'," &
                "[PrzAcqScontato] = '" & strPrzUnitAcq & "'," &
                "[PrzAcqScontatoIvato] = '" & strPrzUnitArqIva & "'," &
                "[Sc1Forn] = '" & strSc1Acq & "'," &
                "[Sc2Forn] = '" & strSc2Acq & "'," &
                "[Sc3Forn] = '" & strSc3Acq & "'" &
                " WHERE IDArticolo = '" & intIDArt & "'"

        Dim aggPrezzoListino As New SqlCommand(strSQL, myConnessione)
        aggPrezzoListino.ExecuteNonQuery()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Overwrites the list price and VAT-inclusive price of one article in one price list. It is a
    ''' plain UPDATE, so no row is created when the pair does not exist yet.
    ''' </summary>
    Public Sub SQL_AggPrezzoInTabListiniPrezzi_(intIDlistino As Int32, intIDArt As Int32, valPrzListino As Decimal,
                                                    valPrzListinoIvato As Decimal)

        Dim prz As String = Convert.ToString(valPrzListino)
        Dim przIva As String = Convert.ToString(valPrzListinoIvato)
        Dim strSQL As String

        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        prz = prz.Replace(",", ".")
        przIva = przIva.Replace(",", ".")

        ' Both prices are already dot-formatted text at this point, for the same culture reason as
        ' in SQL_AggPrezzoListinoCostruttore.
        strSQL = " UPDATE TabListiniPrezzi" &
                "  SET [Prezzo] = '" & prz & "',[PrezzoIvato] = '" & przIva & "'" &
                " WHERE IDListino = '" & intIDlistino & "'" &
                " AND IDArticolo = '" & intIDArt & "'"

        Dim aggPrezzoInTabListini As New SqlCommand(strSQL, myConnessione)
        aggPrezzoInTabListini.ExecuteNonQuery()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Reads the article's IDTipologiaArticolo, where 2 and 3 are the typologies the lot queries in
    ''' this module distinguish.
    ''' </summary>
    Public Function SQL_RicavaIDTipologiaArticolo(intIDart As Int32) As Int32
        Dim strSQL As String
        strSQL = "SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDart & "'" & ""

        Return cl._sqlScalar_int(strSQL, Nothing)

    End Function

    ''' <summary>
    ''' Trim removes the padding that fixed-width storage or user input may leave around the
    ''' description.
    ''' </summary>
    Public Function SQL_RicavaDescrizArt(intIDart As Int32) As String
        Dim strSQL As String
        strSQL = "SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDart & "'" & ""

        Return Trim(cl.sqlScalar_str(strSQL))
    End Function

    ''' <summary>
    ''' Reads the supplier price, restricted to the current company through intIDAziendaCorrente.
    ''' </summary>
    Public Function SQL_RicavaPrzAcq(intIDart As Int32) As Decimal
        Dim strSQL As String

        strSQL = "SELECT PrezzoFornitore FROM ARTICOLI WHERE IDAzienda = '" & intIDAziendaCorrente & "' " & _
                 "AND IDArticolo = '" & intIDart & "'"

        Return cl._sqlScalar_dec(strSQL)

    End Function

    ''' <summary>
    ''' VAT-inclusive counterpart of SQL_RicavaPrzAcq, with the same company restriction.
    ''' </summary>
    Public Function SQL_RicavaPrzAcqIvato(intIDart As Int32) As Decimal
        Dim strSQL As String

        strSQL = "SELECT PrezzoFornitoreIvato FROM ARTICOLI WHERE IDAzienda = '" & intIDAziendaCorrente & "' " & _
                 "AND IDArticolo = '" & intIDart & "'"

        Return cl._sqlScalar_dec(strSQL)

    End Function

    ''' <summary>
    ''' Looks up a category name by ID. ID 0 always yields "", whatever the lookup returned.
    ''' </summary>
    Public Function SQL_RicavacategoriaXID(IntIDCateg As Int32) As String
        Dim strSQL As String
        Dim NomeCat As String

        strSQL = "SELECT TOP (1) categoria FROM CATEGORIE WHERE " & _
            "IDcategorie = '" & IntIDCateg & "'"
        NomeCat = cl.sqlScalar_str(strSQL)

        If IntIDCateg = 0 Then
            NomeCat = ""
        End If

        Return NomeCat
    End Function
    ''' <summary>
    ''' Reads a unit of measure from the database reached through _connectStringAMDatabase rather
    ''' than strConnServer. It returns "" when the scalar compares equal to Nothing, and Nothing
    ''' when the query throws.
    ''' </summary>
    Public Function SQL_RicavaUMdaId(intID As Int32) As String
        Dim EsisteTest As String = "SELECT UM FROM TabellaUnitaMisura WHERE IDUnitaMisura = '" & intID & "'"
        Dim rtnUM As String
        Dim myConnessione As New SqlConnection(_connectStringAMDatabase())
        Dim myCommand As New SqlCommand(EsisteTest, myConnessione)

        Try
            myConnessione.Open()
            If myCommand.ExecuteScalar() = Nothing Then
                rtnUM = ""
            Else
                rtnUM = myCommand.ExecuteScalar
            End If
            myConnessione.Close()
        Catch ex As Exception

        End Try

        Return rtnUM

    End Function
    ''' <summary>
    ''' Returns the ID of the first category with exactly this name in the current company.
    ''' </summary>
    Public Function SQL_RicavaIDCategoriaXNome(strCategoria As String) As Int32
        Dim StrSQL As String
        Dim rivaID As Int32

        StrSQL = "SELECT TOP (1) IDcategorie FROM CATEGORIE WHERE IDAzienda = '" & intIDAziendaCorrente & "' " & _
                "AND categoria = '" & Apici(strCategoria) & "'"

        rivaID = cl._sqlScalar_int(StrSQL, Nothing)

        If rivaID = 0 Then
            strCategoria = ""
        End If

        Return rivaID

    End Function
    ''' <summary>
    ''' Matches the code against both CodiceArticolo and CodiceArtSostituito, so a substitute code
    ''' finds the article that replaced it.
    ''' </summary>
    Public Function SQL_RicavaIDDaCodArt(strCodArt As String) As Int32
        Dim StrSQL As String

        StrSQL = "SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = '" & Apici(strCodArt) & "'" & _
                 " OR CodiceArtSostituito = '" & Apici(strCodArt) & "'"

        Return cl._sqlScalar_int(StrSQL, Nothing)

    End Function
    ''' <summary>
    ''' Returns the contact's IDTipologia, or 0 without querying when the contact ID is 0.
    ''' </summary>
    Public Function SQL_RicavaIDTipologia(intIDCliente As Int32) As Int32

        Dim strSQL As String
        Dim intIDTipo As Int32

        If intIDCliente <> Nothing Then

            strSQL = "SELECT IDTipologia FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'"

            intIDTipo = cl._sqlScalar_int(strSQL, Nothing)

        Else

            intIDTipo = 0

        End If

        Return intIDTipo

    End Function
    Public Function SQL_IvaPredefinitaCliente(intIDCliente As Int32) As Int32
        Dim strSQL As String

        strSQL = "SELECT IDCodiceIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'"

        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function
    ''' <summary>
    ''' Reads the markup percentage that SQL_ListiniAggiorna_Prezzi applies to this article and
    ''' price list.
    ''' </summary>
    Public Function SQL_ricavaPercRic(intIDart As Int32, intIDListino As Int32) As Decimal
        Dim strSQL As String

        strSQL = "SELECT percRicarico FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDart & "' AND IDListino = '" & intIDListino & "'"

        Return cl._sqlScalar_dec(strSQL)
    End Function

    ''' <summary>
    ''' Reports whether ARTICOLI_REPARTI has a row for the VAT code. With an empty argument no WHERE
    ''' is written, and the test becomes whether the table has any row at all. If the query throws,
    ''' the function ends without assigning a result and returns False.
    ''' </summary>
    Public Function SQL_verEsistRecordInARTICOLI_REPARTI(strIDCodiceIva As String) As Boolean

        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String

        If strIDCodiceIva <> Nothing Then
            Dim intIDCodIva As Int32 = Convert.ToInt32(strIDCodiceIva)
            sb_condizWhereAND.Append(" WHERE IDCodiceIva = '" & intIDCodIva & "'")
        End If

        strSQL = " SELECT COUNT(*) " &
           "FROM ARTICOLI_REPARTI" & _
           " " & sb_condizWhereAND.ToString.Substring(0)

        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            Try
                myConn.Open()
                Dim intCont As Int32 = Convert.ToInt32(myCommand.ExecuteScalar)
                If intCont = 0 Then
                    SQL_verEsistRecordInARTICOLI_REPARTI = False
                Else
                    SQL_verEsistRecordInARTICOLI_REPARTI = True
                End If
                myConn.Close()
            Catch MyEx As Exception
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Reads the department number that ARTICOLI_REPARTI links to a VAT code.
    ''' </summary>
    Public Function SQL_RicavaNumReparto(intIDCodIva As Int32) As Int32
        Dim strSQL As String

        strSQL = "SELECT NumReparto FROM ARTICOLI_REPARTI WHERE IDCodiceIva = '" & intIDCodIva & "'"

        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function

    Public Function SQL_RicavaTipoContatto(intIDAnagrafica As Int32) As Int32
        Dim strSQL As String

        strSQL = "SELECT TipoContatto FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'"

        Return cl._sqlScalar_int(strSQL, Nothing)

    End Function
    Public Function SQL_RecuperaIDCodIvaArt(intIDart As Int32) As Int32
        Dim strSQL As String

        strSQL = "SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & intIDart & "'"

        Return cl._sqlScalar_int(strSQL, Nothing)

    End Function
    ''' <summary>
    ''' A type of 0 returns "" without querying.
    ''' </summary>
    Public Function SQL_RicavaTipologiaConto(intIDTipoCOnto As Int32) As String
        Dim strSQL As String

        If intIDTipoCOnto = Nothing Then
            Return ""
        Else
            strSQL = "SELECT Tipologia FROM Tab_TipoConto WHERE IDTipoConto = '" & intIDTipoCOnto & "'"
            Return cl.sqlScalar_str(strSQL)
        End If

    End Function

    Public Function SQL_RicavaNomeMagazzino(intIDMag As Int32) As String
        Dim strSQL As String

        strSQL = "SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = '" & intIDMag & "'"

        Return cl.sqlScalar_str(strSQL)
    End Function

    Public Function SQL_RecuperaPrezzoBaseDaIndiceInTabella(intIDListino As Int32, intIDart As Int32) As Decimal
        Dim strSQL As String
        strSQL = "SELECT Prezzo FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDart & "' " & _
                 "AND IDListino = '" & intIDListino & "'"
        Return cl._sqlScalar_dec(strSQL)

    End Function
    ''' <summary>
    ''' Sets the supplier ID and supplier name of one article. The name is escaped with Apici before
    ''' quoting, so names containing apostrophes are stored intact.
    ''' </summary>
    Public Sub SQL_AggiornaUltimoFornitoreInTabArticoli(intIDArt As Int32, intIDUltimofornitore As Int32, strNomeUltimoFornitore As String)
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        strSQL = "UPDATE ARTICOLI " &
                "SET [IDAnagraficaFornitore]= '" & intIDUltimofornitore & "'," &
                "[UltimoFornitore] = '" & Apici(strNomeUltimoFornitore) & "'" &
                " WHERE IDArticolo = '" & intIDArt & "'"

        Dim aggUltimoFornitoreART As New SqlCommand(strSQL, myConnessione)
        aggUltimoFornitoreART.ExecuteNonQuery()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Recomputes one article's stock as total loaded minus total unloaded over all its movements,
    ''' so loads of 10 and 5 with an unload of 3 give 12. With no movements both sums are NULL and
    ''' the stock becomes NULL; SQL_AggiornaDoveGiacenzaENUlla turns such values into 0.
    ''' </summary>
    Public Sub SQL_AggiornaGiacenzaInTabArticoli(intIDArt As Int32)
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())

        myConnessione.Open()

        strSQL = "UPDATE ARTICOLI SET [QtàDisponibile] = " &
                "(SELECT SUM(Caricato) AS SommaCarico FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArt & "')- " &
                "(SELECT SUM(Scaricato) AS SommaScarico FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArt & "') " &
                " WHERE IDArticolo = '" & intIDArt & "'"

        Dim qtaGiacScad As New SqlCommand(strSQL, myConnessione)
        qtaGiacScad.ExecuteNonQuery()
        myConnessione.Close()


    End Sub

    ''' <summary>
    ''' Sets CostoMedio to the plain average PrezzoUnitario of the article's loading movements, not
    ''' weighted by quantity: one unit at 10 and nine at 20 average 15. With no loading movement AVG
    ''' returns NULL.
    ''' </summary>
    Public Sub SQL_AggiornaCostoMedioInTabArticoli(intIDArt As Int32)
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())

        myConnessione.Open()

        strSQL = "UPDATE ARTICOLI SET [CostoMedio] = (SELECT AVG(PrezzoUnitario) AS przAcqMedio " & _
                 "FROM MovimentazioneArticoli " & _
                 "WHERE IDArticolo = '" & intIDArt & "' AND Caricato <> 0) " & _
                 " WHERE IDArticolo = '" & intIDArt & "'"

        Dim costoMedio As New SqlCommand(strSQL, myConnessione)
        costoMedio.ExecuteNonQuery()
        myConnessione.Close()


    End Sub

    ''' <summary>
    ''' Replaces NULL stock with 0 on every article. It is needed after the stock recomputations,
    ''' which leave NULL for articles without movements.
    ''' </summary>
    Public Sub SQL_AggiornaDoveGiacenzaENUlla()
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        strSQL = "UPDATE ARTICOLI SET [QtàDisponibile] = 0 " &
                 " WHERE QtàDisponibile IS NULL "

        Dim qtaGiacScad As New SqlCommand(strSQL, myConnessione)
        qtaGiacScad.ExecuteReader()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Recomputes average cost and stock for every article in one statement, using subqueries
    ''' correlated on ARTICOLI.IDArticolo and no company filter. Errors close the connection and are
    ''' not reported.
    ''' </summary>
    Public Sub SQL_AggiornaGiacenzaECostoMedio()
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())

        myConnessione.Open()
        Try

            strSQL = "UPDATE ARTICOLI SET [CostoMedio] = (SELECT AVG(PrezzoUnitario) AS przAcqMedio" &
                     " FROM MovimentazioneArticoli " &
                     "WHERE IDArticolo = ARTICOLI.IDArticolo AND Caricato <> 0) " &
                     ",[QtàDisponibile] = (SELECT SUM(Caricato) AS SommaCarico FROM MovimentazioneArticoli" &
                     " WHERE IDArticolo = ARTICOLI.IDArticolo)- (SELECT SUM(Scaricato) " &
                     "AS SommaScarico FROM MovimentazioneArticoli WHERE IDArticolo = ARTICOLI.IDArticolo) "

            Dim costoMedioGiacenza As New SqlCommand(strSQL, myConnessione)
            costoMedioGiacenza.ExecuteNonQuery()
            myConnessione.Close()
        Catch ex As Exception
            myConnessione.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same stock formula as SQL_AggiornaGiacenzaInTabArticoli to every article at
    ''' once, with no company filter.
    ''' </summary>
    Public Sub SQL_AggiornaGiacenzaTotale()
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())

        myConnessione.Open()
        strSQL = "UPDATE ARTICOLI SET [QtàDisponibile] = " &
                "(SELECT SUM(Caricato) AS SommaCarico FROM MovimentazioneArticoli WHERE IDArticolo = ARTICOLI.IDArticolo)- " &
                "(SELECT SUM(Scaricato) AS SommaScarico FROM MovimentazioneArticoli WHERE IDArticolo = ARTICOLI.IDArticolo) "

        Dim qtaGiacScad As New SqlCommand(strSQL, myConnessione)
        qtaGiacScad.ExecuteNonQuery()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Clamps negative stock to 0, but only when SQL_ConsentiMovSottoscorta returns False;
    ''' otherwise negative quantities are kept.
    ''' </summary>
    Public Sub SQL_AggiornaaZeroArticoliConQtaNegativa()
        If SQL_ConsentiMovSottoscorta() = False Then
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())

            myConnessione.Open()
            strSQL = "UPDATE ARTICOLI SET [QtàDisponibile] = '0' WHERE QtàDisponibile < 0 "

            Dim qtaGiacScad As New SqlCommand(strSQL, myConnessione)
            qtaGiacScad.ExecuteNonQuery()
            myConnessione.Close()
        End If

    End Sub

    ''' <summary>
    ''' Copies each component's current PrezzoFornitore and IDCodiceIva from its own article,
    ''' identified by IDArtProd, into ARTICOLI_PROD. It must run before
    ''' SQL_AggiornaCostoFinaleProdAssembl, which sums these copied prices.
    ''' </summary>
    Public Sub SQL_AggiornaTuttiIPrezziComponenti()
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())

            myConnessione.Open()
            strSQL = "UPDATE ARTICOLI_PROD" &
                 " SET [PrezzoFornitore] = (SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = ARTICOLI_PROD.IDArtProd)" &
                 " ,[IDCodiceIva] = (SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = ARTICOLI_PROD.IDArtProd) " &
                 " WHERE ARTICOLI_PROD.IDArtProd <> 0 "

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Sets the supplier price of the current company's assembled articles to the sum of component
    ''' price times quantity, so two components at 5.00 and one at 3.00 give 13.00. An assembled
    ''' article with no component rows gets NULL. Passing an article ID narrows the update to that
    ''' article, and non-numeric text throws and is shown in a message box.
    ''' </summary>
    Public Sub SQL_AggiornaCostoFinaleProdAssembl(strIntIDArticolo As String)
        Try
            Dim strSQL As String
            Dim sbCondizAND As New Text.StringBuilder
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()
            Dim bitAssemblato As Boolean = True

            If strIntIDArticolo <> Nothing Then
                Dim intIDArt As Int32 = Convert.ToInt32(strIntIDArticolo)
                sbCondizAND.Append(" AND IDArticolo = '" & intIDArt & "'")
            End If


            ' Concatenating the Boolean writes its text form, so the condition reads Assemblato =
            ' 'True'.
            strSQL = "UPDATE ARTICOLI SET [PrezzoFornitore] = (SELECT SUM(PrezzoFornitore * Quantità)" &
                    " AS SommaPrz FROM ARTICOLI_PROD WHERE ARTICOLI_PROD.IDArticolo = ARTICOLI.IDArticolo) " &
                    " WHERE " &
                     "IDAzienda = '" & intIDAziendaCorrente & "' AND Assemblato = '" & bitAssemblato & "'" _
                        & sbCondizAND.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Derives PrezzoFornitoreIvato from PrezzoFornitore and AliquotaIva, so it must follow
    ''' SQL_AggiornaCostoFinaleProdAssembl. For example, 13.00 at a rate of 22 gives 13.00 + 2.86 =
    ''' 15.86.
    ''' </summary>
    Public Sub SQL_AggiornaCostoIvatoFinaleProdAssembl(strIntIDArticolo As String)
        Try
            Dim strSQL As String
            Dim sbCondizAND As New Text.StringBuilder
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()
            Dim bitAssemblato As Boolean = True

            If strIntIDArticolo <> Nothing Then
                Dim intIDArt As Int32 = Convert.ToInt32(strIntIDArticolo)
                sbCondizAND.Append(" AND IDArticolo = '" & intIDArt & "'")
            End If

            strSQL = "UPDATE ARTICOLI SET PrezzoFornitoreIvato = [PrezzoFornitore] + (([PrezzoFornitore]*" &
                    " [AliquotaIva]) /100) " &
                    "WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND Assemblato = '" & bitAssemblato & "'" _
                         & sbCondizAND.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Recalculates base price-list rows (PrzBaseSelezionato true), optionally for one article, by
    ''' running four UPDATEs that share the WHERE text in sbCondizAND. Each step works on the
    ''' previous step's result: copy the supplier price, apply markup and fixed amount, compute the
    ''' VAT price, then apply three discounts. Example: supplier price 100 with 30 % markup and a
    ''' fixed 5 gives 135; 22 % VAT gives 164.70; discounts of 10 % and 5 % then give 115.425, while
    ''' PrezzoIvato keeps 164.70.
    ''' </summary>
    Public Sub SQL_AggiornaListiniPrezzi(strIntIDArticolo As String)
        Dim sbCondizAND As New Text.StringBuilder
        Dim bitPrbBaseBit As Boolean = True

        If bitPrbBaseBit = True Then
            ' The flag is always True, so the WHERE is always written first, which lets the
            ' optional article condition start with AND.
            sbCondizAND.Append(" WHERE PrzBaseSelezionato = '" & bitPrbBaseBit & "'")
        End If
        If strIntIDArticolo <> Nothing Then
            Dim intIDArt As Int32 = Convert.ToInt32(strIntIDArticolo)
            ' Non-numeric article text makes Convert.ToInt32 throw here, before any of the four
            ' updates runs.
            sbCondizAND.Append(" AND IDArticolo = '" & intIDArt & "'")
        End If
        Dim strCondWhere As String = sbCondizAND.ToString.Substring(0)


        'qui aggiorna il prezzo di listino con il prezzo in arcitoli per i prezzocostruttore
        SQL_ListiniAggiornaPrzdaARTICOLI(sbCondizAND)

        SQL_ListiniAggiorna_Prezzi(sbCondizAND)

        SQL_ListiniAggiorna_PrezziIvati(sbCondizAND)

        SQL_ListiniCalcolaPrzScontato(sbCondizAND)

    End Sub
    ''' <summary>
    ''' Resets Prezzo from the article's current PrezzoFornitore, so the markup and discount steps
    ''' that follow start from a fresh base each time. sb must hold a full WHERE clause or be empty.
    ''' </summary>
    Public Sub SQL_ListiniAggiornaPrzdaARTICOLI(sb As Text.StringBuilder)

        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()

            strSQL = "UPDATE TabListiniPrezzi" &
            " SET Prezzo = (SELECT PrezzoFornitore FROM ARTICOLI" &
            " WHERE IDArticolo = TabListiniPrezzi.IDArticolo) " &
            sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies markup and then the fixed amount to the current Prezzo: 100 with percRicarico 30 and
    ''' ImportoFisso 5 becomes 135. Run without the copy step first, it marks up a price that has
    ''' already been marked up.
    ''' </summary>
    Public Sub SQL_ListiniAggiorna_Prezzi(sb As Text.StringBuilder)
        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String

            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()
            strSQL = "UPDATE TabListiniPrezzi" &
            " SET Prezzo = ([Prezzo] + ([Prezzo] * percRicarico)/ 100) + [ImportoFisso] " & sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' PrezzoIvato is Prezzo plus AliquotaIva percent, so 135 at 22 gives 164.70. It is computed
    ''' from whatever Prezzo holds at the moment of the call.
    ''' </summary>
    Public Sub SQL_ListiniAggiorna_PrezziIvati(sb As Text.StringBuilder)
        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()

            strSQL = "UPDATE TabListiniPrezzi" &
            " SET PrezzoIvato = [Prezzo] + (([Prezzo]* AliquotaIva) /100)" & sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The discounts are applied one after another and compound: 10 % and then 5 % on 135 gives
    ''' 115.425, not the 114.75 a single 15 % would give.
    ''' </summary>
    Public Sub SQL_ListiniCalcolaPrzScontato(sb As Text.StringBuilder)
        SQL_CalcoloPrzScontato1(sb)
        SQL_CalcoloPrzScontato2(sb)
        SQL_CalcoloPrzScontato3(sb)
    End Sub
    ''' <summary>
    ''' Each discount step takes its percentage of the current Prezzo. A NULL sconto1 makes the
    ''' arithmetic NULL, which leaves Prezzo NULL for that row.
    ''' </summary>
    Public Sub SQL_CalcoloPrzScontato1(sb As Text.StringBuilder)
        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())

            myConnessione.Open()

            strSQL = "UPDATE TabListiniPrezzi" &
            " SET Prezzo = Prezzo - ((Prezzo * sconto1) / 100)" & sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub SQL_CalcoloPrzScontato2(sb As Text.StringBuilder)
        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())

            myConnessione.Open()

            strSQL = "UPDATE TabListiniPrezzi" &
            " SET Prezzo = Prezzo - ((Prezzo * sconto2) / 100)" & sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub SQL_CalcoloPrzScontato3(sb As Text.StringBuilder)
        'se bitPrbBaseBit  = True applica SOLO ai prezzi base e non a quelli di vendita
        Try
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())

            myConnessione.Open()

            strSQL = "UPDATE TabListiniPrezzi" &
            " SET Prezzo = Prezzo - ((Prezzo * sconto3) / 100)" & sb.ToString.Substring(0)

            Dim sqlAggPrz As New SqlCommand(strSQL, myConnessione)
            sqlAggPrz.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Function Apici(stringa As String) As String    '  sostituisce singolo apice con doppio apice per sql server
        Dim nuovaStringa As String
        If String.IsNullOrEmpty(stringa) Then                     ' se è null o vuota restituisce una stringa vuota
            nuovaStringa = ""
        Else
            nuovaStringa = stringa.Replace("'", "''")         ' se ha qualcosa sostituisce l'apice ' con ''  per sql server
        End If
        Return nuovaStringa
    End Function

    ''' <summary>
    ''' Returns the highest IDAnagrafica for a contact type. With no rows, MAX gives NULL and
    ''' Convert.ToInt32 throws on DBNull; the message goes to the console and 0 is returned.
    ''' </summary>
    Public Function SQL_UltimoIDAnagrafica(intIDTipoCOntatto As Int32) As Int32
        Dim StrSQL As String
        Dim strIDAnagrafica As Int32
        StrSQL = "SELECT MAX(IDAnagrafica) AS UltimoID FROM ANAGRAFICA " & _
            " WHERE TipoContatto = '" & intIDTipoCOntatto & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(StrSQL, myConnessione)
            Try
                myConnessione.Open()
                strIDAnagrafica = Convert.ToInt32(myCommand.ExecuteScalar)
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using
        Return strIDAnagrafica

    End Function
    ''' <summary>
    ''' Checks whether another contact of the same type already uses the code. When strIDAnagrafica
    ''' is given, that record is excluded, so a record being edited does not count itself. An empty
    ''' code, or an error shown in a message box, ends the function without Return, which yields
    ''' False.
    ''' </summary>
    Public Function SQL_VerEsistenzaCodAnagrafica(strCodice As String, intTipoContatto As Int32, strIDAnagrafica As String) As Boolean

        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim intCont As Int32 = 0
        Dim strSQL As String
        If Len2(strCodice) <> 0 And strCodice <> Nothing Then
            If strIDAnagrafica <> Nothing Then
                Dim intIDAnagraf As Int32 = Convert.ToInt32(strIDAnagrafica)
                sb_condizWhereAND.Append(" AND IDAnagrafica <> '" & intIDAnagraf & "'")
            End If
            strSQL = " SELECT COUNT(*) AS Codice " &
           "FROM  ANAGRAFICA " &
           "WHERE Codice = '" & Trim(Apici(strCodice)) & "' AND TipoContatto = '" & intTipoContatto & "'" & _
           sb_condizWhereAND.ToString.Substring(0)

            Using myConn As New SqlConnection(strConnServer())
                Dim myCommand As New SqlCommand(strSQL, myConn)
                Try
                    myConn.Open()
                    intCont = Convert.ToInt32(myCommand.ExecuteScalar)
                    myConn.Close()
                    If intCont = 0 Then
                        Return False
                    ElseIf intCont > 0 Then
                        Return True
                    End If
                Catch MyEx As Exception
                    MessageBox.Show(MyEx.Message)
                End Try
            End Using
        End If

    End Function
    ''' <summary>
    ''' Counts the documents of one type and year in one numbering series. With no series only rows
    ''' whose NumSec is NULL count; otherwise NumSec must end with the given text, so "/B" matches
    ''' "2024/B".
    ''' </summary>
    Public Function SQL_ContarecordInTabDoc(intAnnoDoc As Int32, strNumSec As String, intIDTipoDoc As Int32) As Int32
        Dim StrSQL As String
        Dim strCont As Int32
        If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
            StrSQL = "SELECT COUNT(*) AS ContaRecord FROM  TabDocumenti WHERE AnnoDocumento = '" & intAnnoDoc & "' " & _
                               "AND TipoDocumento = '" & intIDTipoDoc & "' AND NumSec IS NULL"
        Else
            StrSQL = "SELECT COUNT(*) AS ContaRecord FROM  TabDocumenti WHERE AnnoDocumento = '" & intAnnoDoc & "' " & _
                             "AND TipoDocumento = '" & intIDTipoDoc & "' AND NumSec LIKE '%" & Apici(strNumSec) & "'"
        End If

        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(StrSQL, myConnessione)
            Try
                myConnessione.Open()
                strCont = Convert.ToInt32(myCommand.ExecuteScalar)
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using
        Return strCont

    End Function

    ''' <summary>
    ''' Returns the ID of the payment method flagged as default.
    ''' </summary>
    Public Function SQL_intIDModPagPredefiniti() As Int32
        Dim strSQL As String = "SELECT IDModPagamento FROM TabModalitaPagamento WHERE Predefinito = 'True'"

        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function

    ''' <summary>
    ''' Reports whether an article code is already used, first as CodiceArticolo and then as
    ''' CodiceArtSostituito, excluding the article being edited. In desktop mode the brand narrows
    ''' both checks, so the same code under another brand is accepted; in web mode brands are
    ''' ignored. An empty code returns False.
    ''' </summary>
    Public Function SQL_VerEsistenzaCodArt(strCodArt As String, strIDArticolo As String, strMarca As String) As Boolean
        Dim sb_AND As New Text.StringBuilder
        Dim conta As Int32
        If Len2(strCodArt) <> 0 And strCodArt <> Nothing Then
            If strIDArticolo <> Nothing Then
                Dim intIDArticolo As Int32 = Convert.ToInt32(strIDArticolo)
                sb_AND.Append(" AND IDArticolo <> '" & intIDArticolo & "'")
            End If
            If bitModalitàWeb = False Then
                If Len2(strMarca) <> 0 Or strMarca <> Nothing Then
                    sb_AND.Append(" AND Marca = '" & Apici(strMarca) & "'")
                End If
            End If
            'verifica codice articolo
            conta = cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE " &
                                      "CodiceArticolo = '" & Trim(Apici(strCodArt)) & "'" & sb_AND.ToString.Substring(0), Nothing)
            'se non è codArticolo verifica codSostituito
            If conta = 0 Then
                conta = cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE " & _
                          "CodiceArtSostituito = '" & Trim(Apici(strCodArt)) & "'" & sb_AND.ToString.Substring(0), Nothing)
                If conta > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Reports whether any article code starts with the given text. Empty input, or an error
    ''' swallowed by the Catch, returns False.
    ''' </summary>
    Public Function SQL_VerEsistenzaCodArtCheIniziaPer(strCodArt As String) As Boolean
        Dim conta As Int32
        If Len2(strCodArt) <> 0 And strCodArt <> Nothing Then

            'verifica codice articolo
            Dim strSQL As String = " SELECT COUNT(*) " &
                                "FROM  ARTICOLI " &
                                "WHERE CodiceArticolo LIKE '" & Trim(Apici(strCodArt)) & "%'"
            Using myConn As New SqlConnection(strConnServer())
                Try
                    Dim myCommand As New SqlCommand(strSQL, myConn)
                    myConn.Open()
                    conta = Convert.ToInt32(myCommand.ExecuteScalar)
                    If conta = 0 Then
                        Return False
                    Else
                        Return True
                    End If
                Catch ex As Exception
                End Try

            End Using

        End If

    End Function

    ''' <summary>
    ''' Finds the latest supplier-invoice date for an article bought from a given supplier. With no
    ''' match, MAX gives NULL and Convert.ToDateTime throws on DBNull; the error is swallowed, so
    ''' the result is Date.MinValue.
    ''' </summary>
    Public Function SQL_UltimaDataFattArticoloAcquistato(intiIDAnagraficaForn As Int32, intidArticolo As Int32) As Date
        Dim strSQL As String
        Dim dataUltimaFatt As Date
        strSQL = "SELECT  MAX(DataFattFornitore) AS DataFattura " & _
                 "FROM   MovimentazioneArticoli " & _
                 "WHERE (IDAnagrafica = '" & intiIDAnagraficaForn & "') AND (IDArticolo = '" & intidArticolo & "') "
        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            Try
                myConn.Open()
                dataUltimaFatt = Convert.ToDateTime(myCommand.ExecuteScalar)

            Catch MyEx As Exception
            End Try
        End Using

        Return dataUltimaFatt
    End Function

    ''' <summary>
    ''' Returns the highest NumFattFornitore among that supplier's invoices for the article on the
    ''' given date. The date is written as yyyy-MM-ddTHH:mm:ss with the invariant culture, a form
    ''' SQL Server reads the same way under any language setting. With no row the value is DBNull,
    ''' which Convert.ToString turns into "". The declared result type is Object.
    ''' </summary>
    Public Function SQL_UltimoNumFattArticoloFOrnitore(intiIDAnagraficaForn As Int32, intidArticolo As Int32, UltimaDataFatt As Date)
        Dim strNumFatt As Object
        Dim strSQL As String

        strSQL = "SELECT MAX(NumFattFornitore) AS NumFattFornitore " & _
                 "FROM   MovimentazioneArticoli " & _
                 "WHERE (IDAnagrafica = '" & intiIDAnagraficaForn & "') AND (IDArticolo = '" & intidArticolo & "') AND " & _
                 "(DataFattFornitore = '" & UltimaDataFatt.ToString("yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ) "
        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            Try
                myConn.Open()
                strNumFatt = Convert.ToString(myCommand.ExecuteScalar)

            Catch MyEx As Exception

            End Try
        End Using

        Return strNumFatt

    End Function

    ''' <summary>
    ''' Returns the VAT-inclusive unit price on the supplier's latest invoice for the article, found
    ''' in three steps: latest date, then highest invoice number on that date, then the price on
    ''' that invoice. When the last query finds no row, Convert.ToDecimal(Nothing) gives 0.
    ''' </summary>
    Public Function SQL_UltimoPrezzoFornitoreIvato(intiIDAnagraficaForn As Int32, intidArticolo As Int32) As Decimal
        Dim przFornIva As Decimal
        Dim strSQL As String
        Dim ultimaDataFatt As Date
        Dim ultimoNumDoc As String
        ultimaDataFatt = SQL_UltimaDataFattArticoloAcquistato(intiIDAnagraficaForn, intidArticolo)
        ultimoNumDoc = Trim(SQL_UltimoNumFattArticoloFOrnitore(intiIDAnagraficaForn, intidArticolo, ultimaDataFatt))

        strSQL = "SELECT PrzUnitarioIvato FROM  MovimentazioneArticoli WHERE " &
                    "(IDAnagrafica = '" & intiIDAnagraficaForn & "') AND (IDArticolo = '" & intidArticolo & "') AND " &
                   "(DataFattFornitore = '" & ultimaDataFatt & "') AND" &
                   " (NumFattFornitore = '" & ultimoNumDoc & "')"

        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            myConn.Open()
            przFornIva = Convert.ToDecimal(myCommand.ExecuteScalar)
        End Using
        Return przFornIva
    End Function

    ''' <summary>
    ''' Returns every column of the movement rows belonging to that latest invoice, located with the
    ''' same date-then-number steps as SQL_UltimoPrezzoFornitoreIvato.
    ''' </summary>
    Public Function DS_Prz_e_Sconti_UltimoCaricoFornitore(intiIDAnagraficaForn As Int32, intidArticolo As Int32) As DataSet
        Dim strSQL As String
        Dim ultimaDataFatt As Date
        Dim ultimoNumDoc As String
        ultimaDataFatt = SQL_UltimaDataFattArticoloAcquistato(intiIDAnagraficaForn, intidArticolo)
        ultimoNumDoc = Trim(SQL_UltimoNumFattArticoloFOrnitore(intiIDAnagraficaForn, intidArticolo, ultimaDataFatt))

        strSQL = "SELECT * FROM MovimentazioneArticoli WHERE " &
                    "(IDAnagrafica = '" & intiIDAnagraficaForn & "') AND (IDArticolo = '" & intidArticolo & "') AND " &
                   "(DataFattFornitore = '" & ultimaDataFatt & "') AND" &
                   " (NumFattFornitore = '" & ultimoNumDoc & "')"

        Return cl._DataSet(strSQL, "MovimentazioneArticoli")

    End Function

    ''' <summary>
    ''' Counterpart of SQL_UltimoPrezzoFornitoreIvato that reads PrezzoUnitario from the same latest
    ''' invoice.
    ''' </summary>
    Public Function SQL_UltimoPrezzoFornitore(intiIDAnagraficaForn As Int32, intidArticolo As Int32) As Decimal
        Dim przForn As Decimal
        Dim strSQL As String
        Dim ultimaDataFatt As Date
        Dim ultimoNumDoc As String
        ultimaDataFatt = SQL_UltimaDataFattArticoloAcquistato(intiIDAnagraficaForn, intidArticolo)
        ultimoNumDoc = Trim(SQL_UltimoNumFattArticoloFOrnitore(intiIDAnagraficaForn, intidArticolo, ultimaDataFatt))


        strSQL = "SELECT PrezzoUnitario FROM MovimentazioneArticoli WHERE " &
                    "(IDAnagrafica = '" & intiIDAnagraficaForn & "') AND (IDArticolo = '" & intidArticolo & "') AND " &
                   "(DataFattFornitore = '" & ultimaDataFatt & "') AND" &
                   " (NumFattFornitore = '" & ultimoNumDoc & "')"

        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            myConn.Open()
            przForn = Convert.ToDecimal(myCommand.ExecuteScalar)
        End Using
        Return przForn
    End Function

    ''' <summary>
    ''' Reads the agent's Provvigione from ANAGRAFICA and returns it as a Single.
    ''' </summary>
    Public Function SQL_RicavapercProvvAgente(intID_Agente As Int32) As Single
        Dim strSQL As String
        strSQL = "SELECT Provvigione FROM ANAGRAFICA WHERE IDAnagrafica = '" & intID_Agente & "'"
        Return cl._sqlScalar_dbl(strSQL)
    End Function

    ''' <summary>
    ''' Loads the TabListiniPrezzi row for one article in one price list.
    ''' </summary>
    Public Function DSTabListiniPrezzi(intIDListino As Int32, intIDArticolo As Int32) As DataSet
        Dim sb_condizWhere As New Text.StringBuilder

        Dim strSQL As String = "SELECT * FROM TabListiniPrezzi WHERE IDListino = '" & intIDListino & "'" & _
                               "AND IDArticolo = '" & intIDArticolo & "' ORDER BY IDListino"
        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "TabListiniPrezzi")
        myConn.Close()
        Return myDS

    End Function

    ''' <summary>
    ''' Returns the highest movement ID among the article's loading (CARICO) movements in the
    ''' current company. No such movement gives DBNull, a caught conversion error and 0.
    ''' </summary>
    Public Function SQL_UltimoIDMovArticoli(intIDArticolo As Int32) As Int32
        Dim strSQL As String
        Dim strIDMovArticoli As Int32
        Dim Descrizione As String = "CARICO"
        strSQL = "SELECT MAX(IDMovArticoli) AS UltimoID FROM MovimentazioneArticoli " &
                    "WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDArticolo = '" & intIDArticolo & "' AND " &
                    "TipoMovimento = '" & Descrizione & "'"


        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConnessione)
            Try
                myConnessione.Open()
                strIDMovArticoli = Convert.ToInt32(myCommand.ExecuteScalar)
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using
        Return strIDMovArticoli

    End Function

    ''' <summary>
    ''' Computes the next ID as MAX plus one, so 41 gives 42, and an empty table gives 1. The column
    ''' and table names are concatenated as they are, so only plain identifiers can be passed.
    ''' Errors are rethrown.
    ''' </summary>
    Public Function SQL_NuovoID_InTabella_(strNomeIndice As String, strNomeTabella As String) As Int32
        'cerca nella tabella indicata l'ultimo ID (massimo) e aggiunge 1
        Dim strSQL As String = "SELECT MAX(" & strNomeIndice & ") AS LastIDTab " &
            "FROM " & strNomeTabella & " WHERE " & strNomeIndice & " IS NOT NULL"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)

                Dim NewIDTab As Int32
                myConnessione.Open()


                ' MAX over no rows returns a single NULL row, hence the DBNull test. The query is
                ' then executed a second time to read the number.
                If myCommand.ExecuteScalar Is DBNull.Value Then
                    NewIDTab = 1
                Else
                    NewIDTab = Convert.ToInt32(myCommand.ExecuteScalar)
                    NewIDTab += 1
                End If

                myConnessione.Close()
                Return NewIDTab
            Catch e As Exception
                Throw
            End Try

        End Using

    End Function


    ''' <summary>
    ''' Returns the highest document ID of one type for one IDCassa, or 0 when there is none. If the
    ''' query fails, the function ends without Return, which also gives 0.
    ''' </summary>
    Public Function SQL_UltimoIDDocRegistrato(intTipoDocumento As Int32, strPostazione As String) As Int32
        Dim sb_condizWhere As New Text.StringBuilder
        Dim strSQL As String
        Dim intIDUltimoDoc As Int32 = 0
        If strPostazione <> Nothing Then
            sb_condizWhere.Append(" AND IDCassa = '" & Apici(strPostazione) & "'")
        End If
        ' The IDCassa condition is always part of the query. An empty strPostazione becomes ''
        ' through Apici, so only documents with an empty IDCassa are searched.
        strSQL = "SELECT MAX(IDDocumento) AS UltimoID" &
            " FROM TabDocumenti WHERE IDDocumento > '0' AND " &
            "TipoDocumento = '" & intTipoDocumento & "' AND IDCassa = '" & Apici(strPostazione) & "'"


        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConnessione)
            Try
                myConnessione.Open()
                If myCommand.ExecuteScalar Is DBNull.Value Then
                    intIDUltimoDoc = 0
                Else
                    intIDUltimoDoc = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                Return intIDUltimoDoc
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Same query as SQL_UltimoIDDocRegistrato. It returns the highest document ID of the type for
    ''' the given IDCassa, or 0.
    ''' </summary>
    Public Function SQL_UltimaVBancoRegistrata(intTipoDocumento As Int32, strIDCassa As String) As Int32
        Dim strSQL As String
        Dim intIDUltimoDoc As Int32 = 0
        strSQL = "SELECT MAX(IDDocumento) AS UltimoID" &
            " FROM TabDocumenti WHERE IDDocumento > '0' AND " &
            "TipoDocumento = '" & intTipoDocumento & "' AND IDCassa = '" & Apici(strIDCassa) & "'"


        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConnessione)
            Try
                myConnessione.Open()
                If myCommand.ExecuteScalar Is DBNull.Value Then
                    intIDUltimoDoc = 0
                Else
                    intIDUltimoDoc = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                myConnessione.Close()
                Return intIDUltimoDoc
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns the highest IDRiga of the detail rows for a document type, or 0 when there are none.
    ''' </summary>
    Public Function SQL_UltimoIDRigaDettagli(intTipoDocumento As Int32) As Int32
        Dim strSQL As String
        Dim intIDUltimoDocDett As Int32 = 0
        strSQL = "SELECT MAX(IDRiga) AS UltimoID" &
            " FROM TabDocumenti_Dettaglio WHERE " &
            "TipoDocumento = '" & intTipoDocumento & "'"


        Using myConnessione As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConnessione)
            Try
                myConnessione.Open()
                If myCommand.ExecuteScalar Is DBNull.Value Then
                    intIDUltimoDocDett = 0
                Else
                    intIDUltimoDocDett = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                Return intIDUltimoDocDett
            Catch e As Exception
                Console.WriteLine(e.Message)
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Maps a warehouse name to its ID. An unknown name gives 0, and an error ends the function
    ''' without Return, which also gives 0.
    ''' </summary>
    Public Function SQL_RicavaIDMagazzino(strMagazzino As String) As Int32
        Dim strSQL As String
        Dim intIDMag As Int32

        strSQL = "SELECT IDMagazzino FROM TabMagazzini WHERE Magazzino = '" & Apici(strMagazzino) & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    intIDMag = 0
                Else
                    intIDMag = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                Return intIDMag
            Catch ex As Exception
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Returns the trimmed country description for an ISO code. It returns Nothing when no row
    ''' matches or the query fails.
    ''' </summary>
    Public Function SQL_RicavaStatoDaCodISO(strCodISO As String) As String
        Dim strSQL As String
        Dim NomeStato As String

        strSQL = "SELECT Descrizione FROM Tab_CodiciISOStati WHERE CodISO = '" & Trim(Apici(strCodISO)) & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    NomeStato = Nothing
                Else
                    NomeStato = Trim(myCommand.ExecuteScalar.ToString)
                End If
                Return NomeStato
            Catch ex As Exception
            End Try

        End Using

    End Function

    ''' <summary>
    ''' Returns the trimmed footer-note text for one ID. It returns Nothing when no row matches or
    ''' the query fails.
    ''' </summary>
    Public Function SQL_FiltraInTabNotePieDiPagina(intIDNotePieDiagina As Int32) As String
        Dim strSQL As String
        Dim strVoci As String

        strSQL = "SELECT VociNotePieDiPagina FROM TabNotePieDiPagina WHERE IDNotePieDiagina = '" & intIDNotePieDiagina & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    strVoci = Nothing
                Else
                    strVoci = Trim(myCommand.ExecuteScalar.ToString)
                End If
                Return strVoci
            Catch ex As Exception
            End Try

        End Using

    End Function

    ''' <summary>
    ''' Returns the trimmed document note for one ID. It returns Nothing when no row matches or the
    ''' query fails.
    ''' </summary>
    Public Function SQL_FiltraInTabNoteDocumento(intIDNoteDoc As Int32) As String
        Dim strSQL As String
        Dim strVoci As String

        strSQL = "SELECT NoteDoc FROM TabNoteDocumento WHERE IDNoteDoc = '" & intIDNoteDoc & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    strVoci = Nothing
                Else
                    strVoci = Trim(myCommand.ExecuteScalar.ToString)
                End If
                Return strVoci
            Catch ex As Exception
            End Try

        End Using

    End Function

    ''' <summary>
    ''' Reads the article's supplier ID. A missing article, or an error swallowed by the Catch,
    ''' leaves the result at 0.
    ''' </summary>
    Public Function SQL_RecuperaIDFornitoreInTabArticoli(intIDArt As Int32) As Int32
        Dim strSQL As String
        Dim intIDFornitore As Int32 = 0
        strSQL = "SELECT IDAnagraficaFornitore FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"

        Dim myConn As New SqlConnection(strConnServer())
        Dim myComm As New SqlCommand(strSQL, myConn)

        Try
            myConn.Open()
            If myComm.ExecuteScalar = Nothing Then
                intIDFornitore = 0
            Else
                intIDFornitore = myComm.ExecuteScalar
            End If
            myConn.Close()
        Catch ex As Exception

        End Try

        Return intIDFornitore
    End Function

    ''' <summary>
    ''' Reports whether the category ID exists. An empty argument writes no WHERE, and the test
    ''' becomes whether CATEGORIE has any row.
    ''' </summary>
    Public Function SQL_VerifEsistenzaCategoria(strIDCategoria As String) As Boolean

        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String

        If strIDCategoria <> Nothing Then
            'verifica che ci sia IDCategoria  in tabella Categorie
            Dim intIDCategoria As Int32 = Convert.ToInt32(strIDCategoria)
            sb_condizWhereAND.Append(" WHERE IDcategorie = '" & intIDCategoria & "'")
        End If

        strSQL = " SELECT COUNT(*) " &
           "FROM CATEGORIE " &
           sb_condizWhereAND.ToString.Substring(0)

        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            Try
                myConn.Open()
                Dim intCont As Int32 = Convert.ToInt32(myCommand.ExecuteScalar)
                If intCont = 0 Then
                    SQL_VerifEsistenzaCategoria = False
                Else
                    SQL_VerifEsistenzaCategoria = True
                End If
                myConn.Close()
            Catch MyEx As Exception
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Reads AliquotaPredef from TAB_PARAMETRI and returns it as an Int32 after passing through a
    ''' Single. VB rounds ties to even when converting, so 22.5 would become 22. No row gives 0.
    ''' </summary>
    Public Function SQL_RecuperaIDCodIvaIvaPredef() As Int32
        Dim strSQL As String
        Dim IDCodIva As Int32
        Dim AliqIva As Single
        strSQL = "SELECT AliquotaPredef FROM TAB_PARAMETRI "

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    AliqIva = 0
                Else
                    AliqIva = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                IDCodIva = AliqIva
                Return IDCodIva
            Catch ex As Exception
            End Try

        End Using

    End Function


    ''' <summary>
    ''' Returns the trimmed CodContropartita of an account type, or "" when no row matches.
    ''' </summary>
    Public Function SQL_RicavaCodContropartita(intIDTipoConto As Int32) As String
        Dim strSQL As String
        Dim strCodContropartita As String

        strSQL = "SELECT CodContropartita FROM Tab_TipoConto WHERE IDTipoConto = '" & intIDTipoConto & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    strCodContropartita = ""
                Else
                    strCodContropartita = Trim(myCommand.ExecuteScalar.ToString)
                End If
                Return strCodContropartita
            Catch ex As Exception
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Returns the SMTP server of the row flagged Selezionato. ExecuteScalar reads the first column
    ''' of the first row, so if several rows are flagged, one of them is returned with no defined
    ''' order.
    ''' </summary>
    Public Function SQL_ServerSmtpPredef() As String
        Dim strSQL As String
        Dim strServer As String
        Dim Sel As Boolean = True
        strSQL = "SELECT Smtp FROM TabServerSMTP WHERE Selezionato = '" & Sel & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    strServer = ""
                Else
                    strServer = Trim(myCommand.ExecuteScalar.ToString)
                End If
                Return strServer
            Catch ex As Exception
            End Try

        End Using
    End Function
    ''' <summary>
    ''' Copies each article's current supplier ID and name into every movement row that refers to an
    ''' article, overwriting the values stored earlier.
    ''' </summary>
    Public Sub AggiornaUltimoFornitoreDiRifermientoInTabMovimenti()
        Try
            Dim sbCondizAND As New Text.StringBuilder
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()

            strSQL = "UPDATE MovimentazioneArticoli SET [IdFornitoreRiferimento] = (SELECT " &
                        " IDAnagraficaFornitore FROM  ARTICOLI WHERE (IDArticolo = MovimentazioneArticoli.IDArticolo))," &
                        "  [NomeFornitoreRiferimento] = (SELECT " &
                         " UltimoFornitore FROM  ARTICOLI WHERE (IDArticolo = MovimentazioneArticoli.IDArticolo) ) " &
                         " WHERE(MovimentazioneArticoli.IDArticolo <> 0)"

            Dim aggFornMovim As New SqlCommand(strSQL, myConnessione)
            aggFornMovim.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For articles without a supplier ID, sets UltimoFornitore to the counterpart of the most
    ''' recent CARICO movement with a non-zero IDAnagrafica. It must run before
    ''' SQl_AggInArticoliIDUltimoNomeFornitoreDaDataCarico, which fills IDAnagraficaFornitore; after
    ''' that, this WHERE no longer selects the article.
    ''' </summary>
    Public Sub SQl_AggInArticoliUltimoNomeFornitoreDaDataCarico()
        Try
            Dim sbCondizAND As New Text.StringBuilder
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()

            ' Movements are grouped per counterpart and ordered by each group's latest
            ' DataOperazione, so TOP (1) picks the counterpart of the most recent load.
            strSQL = "UPDATE ARTICOLI " & _
                     "SET [UltimoFornitore] = " & _
                     "(SELECT TOP (1) RagSociale_DescNominativo " & _
                     "FROM  MovimentazioneArticoli " & _
                     "GROUP BY RagSociale_DescNominativo, IDAnagrafica, IDArticolo, TipoMovimento " & _
                     "HAVING (IDArticolo = ARTICOLI.IDArticolo) AND (IDAnagrafica <> 0) AND " & _
                     "(TipoMovimento = N'CARICO') " & _
                     "ORDER BY MAX(DataOperazione) DESC) " & _
                     "WHERE ARTICOLI.IDAnagraficaFornitore = 0 "

            Dim aggFornMovim As New SqlCommand(strSQL, myConnessione)
            aggFornMovim.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills IDAnagraficaFornitore in the same way with the ID of the most recent loading
    ''' counterpart. An article with no such load gets NULL.
    ''' </summary>
    Public Sub SQl_AggInArticoliIDUltimoNomeFornitoreDaDataCarico()
        Try
            Dim sbCondizAND As New Text.StringBuilder
            Dim strSQL As String
            Dim myConnessione As New SqlConnection(strConnServer())
            myConnessione.Open()

            strSQL = "UPDATE ARTICOLI " & _
                     "SET [IDAnagraficaFornitore] = " & _
                     "(SELECT TOP (1) IDAnagrafica " & _
                     "FROM  MovimentazioneArticoli " & _
                     "GROUP BY RagSociale_DescNominativo, IDAnagrafica, IDArticolo, TipoMovimento " & _
                     "HAVING (IDArticolo = ARTICOLI.IDArticolo) AND (IDAnagrafica <> 0) AND " & _
                     "(TipoMovimento = N'CARICO') " & _
                     "ORDER BY MAX(DataOperazione) DESC) " & _
                     "WHERE ARTICOLI.IDAnagraficaFornitore = 0 "


            Dim aggFornMovim As New SqlCommand(strSQL, myConnessione)
            aggFornMovim.ExecuteNonQuery()
            myConnessione.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks whether another contact already has this VAT number, excluding the record being
    ''' edited. Empty input, or an error shown in a message box, returns False.
    ''' </summary>
    Public Function SQL_VerEsistenzaPiva(strPiva As String, strIDAnagrafica As String) As Boolean

        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim intCont As Int32 = 0
        Dim strSQL As String
        If Len2(strPiva) <> 0 And strPiva <> Nothing Then
            If strIDAnagrafica <> Nothing Then
                Dim intIDAnagraf As Int32 = Convert.ToInt32(strIDAnagrafica)
                sb_condizWhereAND.Append(" AND IDAnagrafica <> '" & intIDAnagraf & "'")
            End If
            strSQL = " SELECT COUNT(*) AS Codice " &
           "FROM  ANAGRAFICA " &
           "WHERE Piva = '" & Trim(Apici(strPiva)) & "'" &
           sb_condizWhereAND.ToString.Substring(0)

            Using myConn As New SqlConnection(strConnServer())
                Dim myCommand As New SqlCommand(strSQL, myConn)
                Try
                    myConn.Open()
                    intCont = Convert.ToInt32(myCommand.ExecuteScalar)
                    myConn.Close()
                    If intCont = 0 Then
                        Return False
                    ElseIf intCont > 0 Then
                        Return True
                    End If
                Catch MyEx As Exception
                    MessageBox.Show(MyEx.Message)
                End Try
            End Using
        End If

    End Function

    ''' <summary>
    ''' Runs the same check on CodiceFiscale. The value is escaped with Apici before the emptiness
    ''' test and the query.
    ''' </summary>
    Public Function SQL_VerEsistenzaCodFiscale(strCF As String, strIDAnagrafica As String) As Boolean
        strCF = Apici(strCF)
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim intCont As Int32 = 0
        Dim strSQL As String
        If Len2(strCF) <> 0 And strCF <> Nothing Then
            If strIDAnagrafica <> Nothing Then
                Dim intIDAnagraf As Int32 = Convert.ToInt32(strIDAnagrafica)
                sb_condizWhereAND.Append(" AND IDAnagrafica <> '" & intIDAnagraf & "'")
            End If
            strSQL = " SELECT COUNT(*) AS Codice " &
           "FROM  ANAGRAFICA " &
           "WHERE CodiceFiscale = '" & Trim(strCF) & "'" &
           sb_condizWhereAND.ToString.Substring(0)

            Using myConn As New SqlConnection(strConnServer())
                Dim myCommand As New SqlCommand(strSQL, myConn)
                Try
                    myConn.Open()
                    intCont = Convert.ToInt32(myCommand.ExecuteScalar)
                    myConn.Close()
                    If intCont = 0 Then
                        Return False
                    ElseIf intCont > 0 Then
                        Return True
                    End If
                Catch MyEx As Exception
                    MessageBox.Show(MyEx.Message)
                End Try
            End Using
        End If
    End Function

    ''' <summary>
    ''' Returns all movement rows of the current company ordered by date. strCondizAND is appended
    ''' verbatim and must start with " AND".
    ''' </summary>
    Public Function DSArticoliSerialiLotto(strCondizAND As String) As DataSet
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String
        strSQL = "SELECT * FROM   MovimentazioneArticoli WHERE " &
                   "IDAzienda = '" & intIDAziendaCorrente & "' " & strCondizAND & _
                 " ORDER BY DataOperazione"
        Dim myConn As New SqlConnection(strConnServer)
        Dim myAdapter As New SqlDataAdapter(strSQL, myConn)
        Dim myDS As New DataSet

        myConn.Open()
        myAdapter.Fill(myDS, "MovimentazioneArticoli")
        myConn.Close()

        Return myDS

    End Function

    ''' <summary>
    ''' Updates the lot data of one movement through parameters: serial or lot, expiry and
    ''' production dates, unloaded quantity, counterpart and reference supplier. An empty serial is
    ''' stored as NULL, and the nullable dates go through DbDateOrNull. Errors appear in a message
    ''' box and are not rethrown.
    ''' </summary>
    Public Sub SQL_AggSeriale(IDMOVIMENTO As Integer, seriale As String, scadenzaLotto As Date?,
                              qtaScarico As Single, strRagSociale As String, intIDAnagrafica As Int32,
                              strFornitoreRif As String, intIDFornitoreRif As Int32, DataProdLotto As Date?)
        Try
            Dim sql As String =
            "UPDATE MovimentazioneArticoli " &
            " SET [SerialeLotto] = @SerialeLotto ," &
            "[Scadenza]= @Scadenza ," &
            "[Scaricato]= @Scaricato ," &
            "[IDAnagrafica]= @IDAnagrafica ," &
            "[RagSociale_DescNominativo]= @RagSociale_DescNominativo ," &
            "[IdFornitoreRiferimento]= @IdFornitoreRiferimento ," &
            "[NomeFornitoreRiferimento]= @NomeFornitoreRiferimento ," &
            "[DataProduzioneLotto]= @DataProduzioneLotto " &
            " WHERE IDMovArticoli = @IDMovArticoli"

            Using cn As New SqlConnection(strConnServer())
                Using cmd As New SqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@IDMovArticoli", IDMOVIMENTO)

                    If Len2(seriale) = 0 Then
                        cmd.Parameters.AddWithValue("@SerialeLotto", DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("@SerialeLotto", seriale)
                    End If

                    cmd.Parameters.AddWithValue("@Scadenza", DbDateOrNull(scadenzaLotto))
                    cmd.Parameters.AddWithValue("@DataProduzioneLotto", DbDateOrNull(DataProdLotto))

                    cmd.Parameters.AddWithValue("@Scaricato", qtaScarico)
                    cmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                    cmd.Parameters.AddWithValue("@RagSociale_DescNominativo", SafeText(strRagSociale))
                    cmd.Parameters.AddWithValue("@IdFornitoreRiferimento", intIDFornitoreRif)
                    cmd.Parameters.AddWithValue("@NomeFornitoreRiferimento", SafeText(strFornitoreRif))

                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento del seriale/lotto." & vbCrLf & ex.Message, "Seriali/Lotti",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overload that takes both dates as text. ToNullableDate converts each string before the Date?
    ''' overload does the work, and overload resolution picks this version whenever both date
    ''' arguments are Strings.
    ''' </summary>
    Public Sub SQL_AggSeriale(IDMOVIMENTO As Integer, seriale As String, scadenzaLotto As String,
                          qtaScarico As Single, strRagSociale As String, intIDAnagrafica As Int32,
                          strFornitoreRif As String, intIDFornitoreRif As Int32, strDataProdLotto As String)
        SQL_AggSeriale(IDMOVIMENTO, seriale,
                       ToNullableDate(scadenzaLotto),
                       qtaScarico, strRagSociale, intIDAnagrafica,
                       strFornitoreRif, intIDFornitoreRif,
                       ToNullableDate(strDataProdLotto))
    End Sub

    ''' <summary>
    ''' Reports whether a category with exactly this name exists. Errors leave the result False.
    ''' </summary>
    Public Function SQL_VerifEsistenzaNomeCategoria(strCategoria As String) As Boolean

        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim strSQL As String

        'verifica che ci sia la categoria in tabella Categorie
        sb_condizWhereAND.Append(" WHERE categoria = '" & Apici(strCategoria) & "'")

        strSQL = " SELECT COUNT(*) " &
           "FROM CATEGORIE " &
           sb_condizWhereAND.ToString.Substring(0)

        Using myConn As New SqlConnection(strConnServer())
            Dim myCommand As New SqlCommand(strSQL, myConn)
            Try
                myConn.Open()
                Dim intCont As Int32 = Convert.ToInt32(myCommand.ExecuteScalar)
                If intCont = 0 Then
                    SQL_VerifEsistenzaNomeCategoria = False
                Else
                    SQL_VerifEsistenzaNomeCategoria = True
                End If
                myConn.Close()
            Catch MyEx As Exception

            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns the customer category of a contact, or 0 when the contact is missing or the query
    ''' fails.
    ''' </summary>
    Public Function SQL_RecuperaIDCategoriaCliente(intIDAnagrafica As Int32) As Int32
        Dim strSQL As String
        Dim intIDCateg As Int32

        strSQL = "SELECT IDcategoriaCliente FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'"

        Using myConnessione As New SqlConnection(strConnServer())
            Try
                Dim myCommand As New SqlCommand(strSQL, myConnessione)
                myConnessione.Open()
                If myCommand.ExecuteScalar = Nothing Then
                    intIDCateg = 0
                Else
                    intIDCateg = Convert.ToInt32(myCommand.ExecuteScalar)
                End If
                Return intIDCateg
            Catch ex As Exception
            End Try

        End Using

    End Function

    ''' <summary>
    ''' Copies a customer's category onto every one of their documents whose category differs.
    ''' Documents whose IDcategoriaCliente is NULL are left as they are, because NULL &lt;&gt; x is
    ''' never true in SQL.
    ''' </summary>
    Public Sub AggiornaIdCategoriainTabDocumenti(intIDAnagrafica As Int32, intIDCategoriaCliente As Int32)
        Dim strSQL As String
        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()

        strSQL = "UPDATE TabDocumenti " & _
                 "SET [IDcategoriaCliente] = '" & intIDCategoriaCliente & "' " & _
                 "WHERE IDAnagrafica = '" & intIDAnagrafica & "' " & _
                 "AND IDcategoriaCliente <> '" & intIDCategoriaCliente & "'"

        Dim aggIDcategCliInTabDoc As New SqlCommand(strSQL, myConnessione)
        aggIDcategCliInTabDoc.ExecuteNonQuery()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Sets bitDisabilita to false for one contact.
    ''' </summary>
    Public Sub Aggiorna_BitDisabilitaInAnagrafica(IdAnagrafica As Int32)

        Dim myConnessione As New SqlConnection(strConnServer())
        myConnessione.Open()
        Dim strSQL As String = "UPDATE [ANAGRAFICA]  SET [bitDisabilita] = 'false'  " & _
            " WHERE IDAnagrafica = '" & IdAnagrafica & "'"

        Dim aggStatoPagamentoInAncgrafica As New SqlCommand(strSQL, myConnessione)
        aggStatoPagamentoInAncgrafica.ExecuteReader()
        myConnessione.Close()

    End Sub

    ''' <summary>
    ''' Returns bitDisabilita for one contact. It returns False when the contact is missing or the
    ''' query fails.
    ''' </summary>
    Public Function Recupera_BitDisabilitaInAnagrafica(IdAnagrafica As Int32) As Boolean
        Dim strSQL As String = "SELECT bitDisabilita FROM ANAGRAFICA WHERE IDAnagrafica = '" & IdAnagrafica & "'"
        Dim rtrStatoPagam As Boolean
        Dim myConnessione As New SqlConnection(strConnServer())
        Dim myCommand As New SqlCommand(strSQL, myConnessione)

        Try
            myConnessione.Open()
            If myCommand.ExecuteScalar = Nothing Then
                rtrStatoPagam = False
            Else
                rtrStatoPagam = myCommand.ExecuteScalar
            End If
            myConnessione.Close()
        Catch ex As Exception

        End Try

        Return rtrStatoPagam
    End Function
    ''' <summary>
    ''' Counts documents of the same type and year that already carry this numbering; a result above
    ''' 0 means the number is taken. When bitInRegistra is False the document being edited is
    ''' excluded, by IDDocumento in desktop mode or by its TabNumerazioneDoc row in web mode. In web
    ''' mode the count runs through the web-mode _sqlScalar_int call instead of a local connection.
    ''' </summary>
    Public Function _VerificaNumerazioneEsistente(strNumerazione As String, intIDDoc As Int32, intTipoDocumento As Int32, bitInRegistra As Boolean, intAnnoDocumento As Int32) As Integer
        Dim sb_condizWhereAND As New Text.StringBuilder
        Dim intCont As Int32 = 0
        Dim strSQL As String
        Dim strTabella As String
        If bitInRegistra = False Then
            If bitModalitàWeb = False Then
                strTabella = "TabDocumenti"
                sb_condizWhereAND.Append(" AND (IDDocumento <> '" & intIDDoc & "') ")
            Else
                strTabella = "TabNumerazioneDoc"
                ' Web mode keeps numbers in TabNumerazioneDoc. The edited document's numbering is
                ' therefore read from TabDocumenti first and used to find the matching
                ' TabNumerazioneDoc ID to exclude.
                Dim strNumerazDoc As String = cl.sqlScalar_str("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                Dim strSQL_3 As String = "SELECT ID FROM TabNumerazioneDoc WHERE (Numerazione = '" & Apici(strNumerazDoc) & "') AND (TipoDocumento = '" & intTipoDocumento & "') AND DATEPART(year, DataDocumento) = '" & intAnnoDocumento & "' "
                Dim intIDNumerazTabNumDoc As Int32 = myServiceEvraLix._sqlScalar_int(strSQL_3)
                sb_condizWhereAND.Append(" AND (ID <> '" & intIDNumerazTabNumDoc & "') ")
            End If
        Else
            If bitModalitàWeb = False Then
                strTabella = "TabDocumenti"
            Else
                strTabella = "TabNumerazioneDoc"
            End If
        End If
        ' The year comes from DATEPART on DataDocumento, so numbering is checked separately for
        ' each calendar year.
        strSQL = "SELECT COUNT(Numerazione) AS ContaNum FROM  " & strTabella &
           " WHERE (Numerazione = '" & Apici(strNumerazione) & "') AND " &
                "(TipoDocumento = '" & intTipoDocumento & "') AND DATEPART(year, DataDocumento) = '" & intAnnoDocumento & "' " _
                   & sb_condizWhereAND.ToString.Substring(0)

        If bitModalitàWeb = False Then
            Using myConn As New SqlConnection(strConnServer())
                Dim myCommand As New SqlCommand(strSQL, myConn)
                Try
                    myConn.Open()
                    intCont = Convert.ToInt32(myCommand.ExecuteScalar)
                    myConn.Close()
                Catch MyEx As Exception
                    MessageBox.Show(MyEx.Message)
                End Try
            End Using
        Else
            intCont = myServiceEvraLix._sqlScalar_int(strSQL)
        End If
        Return intCont

    End Function

    ''' <summary>
    ''' Returns the next document number for a type, year and numbering series as MAX plus one. When
    ''' NumerazUgualFatt_NotaCredito is set, invoices (type 2) and credit notes (type 12) share one
    ''' sequence: both maxima are read and the larger plus one is returned, so a last invoice of 57
    ''' and a last credit note of 12 give 58 for either type. The table is TabDocumenti in desktop
    ''' mode and TabNumerazioneDoc in web mode.
    ''' </summary>
    Public Function SQL_NuovoNumeroDoc(intAnnoDoc As Int32, strNumSec As String, intIDTipoDoc As Int32) As Int32

        Dim strSQL As String
        Dim strTabella As String
        Dim newNumDocumento As Int32
        Dim bitBloccoNoteCredSenzaRiferim_NumerazUgualeFatt As Boolean = cl.sqlScalar_bit("SELECT NumerazUgualFatt_NotaCredito FROM TAB_PARAMETRI")
        If bitModalitàWeb = False Then
            strTabella = "TabDocumenti"
        Else
            strTabella = "TabNumerazioneDoc"
        End If
        If intIDTipoDoc = 12 And bitBloccoNoteCredSenzaRiferim_NumerazUgualeFatt = True Then
            'cerca i valori max di Num.Doc. nella tabella in cui cerchiamo (Fattura), 
            'successivamente nella medesima tabella per la Nota di Credito: verifica qual'è superiore ed incrementa
            Dim intLastNumDocMaxFatt As Int32
            Dim strSQL_MaxNumDocFatt As String

            ' No series means NumSec IS NULL. A series matches rows whose NumSec ends with it, as
            ' in SQL_ContarecordInTabDoc.
            If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
                strSQL_MaxNumDocFatt = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
            " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
            " AND (TipoDocumento = '2') AND (NumSec IS NULL)"
            Else
                strSQL_MaxNumDocFatt = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '2') AND (NumSec LIKE '%" & Apici(strNumSec) & "')"
            End If

            If bitModalitàWeb = False Then
                intLastNumDocMaxFatt = cl._sqlScalar_int(strSQL_MaxNumDocFatt, Nothing)
            Else
                intLastNumDocMaxFatt = myServiceEvraLix._sqlScalar_int(strSQL_MaxNumDocFatt)
            End If

            Dim intLastNumDocMaxNoteCredito As Int32
            Dim strSQL_MaxNumDocNotaCred As String
            If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
                strSQL_MaxNumDocNotaCred = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '12') AND (NumSec IS NULL)"
            Else
                strSQL_MaxNumDocNotaCred = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '12') AND (NumSec LIKE '%" & Apici(strNumSec) & "')"
            End If

            If bitModalitàWeb = False Then
                intLastNumDocMaxNoteCredito = cl._sqlScalar_int(strSQL_MaxNumDocNotaCred, Nothing)
            Else
                intLastNumDocMaxNoteCredito = myServiceEvraLix._sqlScalar_int(strSQL_MaxNumDocNotaCred)
            End If

            newNumDocumento = Math.Max(intLastNumDocMaxFatt, intLastNumDocMaxNoteCredito)
            newNumDocumento += 1

            Return newNumDocumento

        ElseIf intIDTipoDoc = 2 And bitBloccoNoteCredSenzaRiferim_NumerazUgualeFatt = True Then
            'cerca i valori max di Num.Doc. nella tabella in cui cerchiamo (Nota di credito), 
            'successivamente nella tabella con condizione AND per le fatture: verifica qual'è superiore ed incrementa
            Dim intLastNumDocMaxFatt As Int32
            ' Runs the same two queries as the credit-note branch, so an invoice also draws from
            ' the combined maximum.
            Dim strSQL_MaxNumDocFatt As String

            If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
                strSQL_MaxNumDocFatt = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '2') AND (NumSec IS NULL)"
            Else
                strSQL_MaxNumDocFatt = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '2') AND (NumSec LIKE '%" & Apici(strNumSec) & "')"
            End If

            If bitModalitàWeb = False Then
                intLastNumDocMaxFatt = cl._sqlScalar_int(strSQL_MaxNumDocFatt, Nothing)
            Else
                intLastNumDocMaxFatt = myServiceEvraLix._sqlScalar_int(strSQL_MaxNumDocFatt)
            End If

            Dim intLastNumDocMaxNoteCredito As Int32
            Dim strSQL_MaxNumDocNotaCred As String
            If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
                strSQL_MaxNumDocNotaCred = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '12') AND (NumSec IS NULL)"
            Else
                strSQL_MaxNumDocNotaCred = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
           " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
           " AND (TipoDocumento = '12') AND (NumSec LIKE '%" & Apici(strNumSec) & "')"
            End If

            If bitModalitàWeb = False Then
                intLastNumDocMaxNoteCredito = cl._sqlScalar_int(strSQL_MaxNumDocNotaCred, Nothing)
            Else
                intLastNumDocMaxNoteCredito = myServiceEvraLix._sqlScalar_int(strSQL_MaxNumDocNotaCred)
            End If

            newNumDocumento = Math.Max(intLastNumDocMaxFatt, intLastNumDocMaxNoteCredito)
            newNumDocumento += 1

            Return newNumDocumento
        Else
            ' Other types, and types 2 and 12 when the parameter is off, number independently
            ' within their own type, year and series.
            If Len2(strNumSec) = 0 Or strNumSec Is Nothing Then
                strSQL = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
        " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
        " AND (TipoDocumento = '" & intIDTipoDoc & "') AND (NumSec IS NULL)"
            Else
                strSQL = "SELECT MAX(NumeroDocumento) AS LastNumDoc" &
        " FROM " & strTabella & " WHERE DATEPART(YEAR, DataDocumento) = ('" & intAnnoDoc & "')" &
        " AND (TipoDocumento = '" & intIDTipoDoc & "') AND (NumSec LIKE '%" & Apici(strNumSec) & "')"
            End If

            If bitModalitàWeb = False Then
                newNumDocumento = cl._sqlScalar_int(strSQL, Nothing)
            Else
                newNumDocumento = myServiceEvraLix._sqlScalar_int(strSQL)
            End If

            newNumDocumento += 1
            Return newNumDocumento
        End If
    End Function

    ''' <summary>
    ''' Returns municipalities with CAP, province and region. It filters by exact name when only a
    ''' name is given, by ID when only an ID is given, and returns all of them when both or neither
    ''' are given. IDComune &gt; 0 lets the optional fragment start with AND, and the rows come back
    ''' ordered by name.
    ''' </summary>
    Public Function DSFiltraDatiComune(strComune As String, Optional intIDComune As Int32 = 0) As DataSet
        Dim sb_condWhere As String
        If Len2(strComune) <> 0 And intIDComune = 0 Then
            sb_condWhere = " AND Nome = '" & Trim(Apici(strComune)) & "'"
        ElseIf Len2(strComune) = 0 And intIDComune <> 0 Then
            sb_condWhere = " AND IDComune = '" & intIDComune & "'"
        Else
            sb_condWhere = ""
        End If

        Dim strSQL As String = "SELECT IDComune, Nome AS Comune, CAP, Sigla, NomeProvincia AS Provincia, NomeRegione  AS Regione" & _
        " FROM gComuni WHERE IDComune > 0 " & sb_condWhere & " ORDER BY Nome"

        Return cl._DataSet(strSQL, "gComuni")
    End Function

    ''' <summary>
    ''' Counts municipalities by name. LIKE without a wildcard behaves like equality unless the
    ''' caller includes % or _, so "San%" counts every name beginning with San. Blank input counts
    ''' every row.
    ''' </summary>
    Public Function ContaNumRecord_Comuni(strComune As String) As Int32
        Dim sbCondWhere As String
        If Trim(strComune) <> String.Empty Then
            sbCondWhere = " WHERE  Nome LIKE '" & Trim(Apici(strComune)) & "'"
        Else
            sbCondWhere = ""
        End If
        Dim strSQL = "SELECT COUNT(*) FROM gComuni " & sbCondWhere
        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function

End Module
