Module ModSQl_TabARTICOLO_POS

    ''' <summary>
    ''' Returns the rows whose ID column equals intID, sorted by IDPulsante, in a DataSet table
    ''' named ARTICOLI_POS_VB. Unlike the other queries here, it does not filter on IDAzienda, so
    ''' the current company plays no part in the match.
    ''' </summary>
    Public Function SQL_DSFiltraARTICOLOPOS(intID As Integer) As DataSet

        Dim strSQLWHERE As New Text.StringBuilder()

        ' VB turns the integer into text inside the quotes, so an ID of 5 gives WHERE ID = '5'.
        ' The clause is then pasted in front of ORDER BY.
        strSQLWHERE.Append("WHERE ID = '" & intID & "'")

        Dim strSQL As String
        strSQL = "SELECT * FROM ARTICOLI_POS_VB " & strSQLWHERE.ToString.Substring(0) & "ORDER BY IDPulsante"

        Dim myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim myDataAdapter As New SqlClient.SqlDataAdapter(strSQL, myConnection)
        Dim myData As New DataSet()

        Try
            myConnection.Open()
            myDataAdapter.Fill(myData, "ARTICOLI_POS_VB")
        Finally
            myConnection.Close()
        End Try

        Return myData

    End Function
    ''' <summary>
    ''' Lists the current company's buttons, sorted by IDPulsante. Each argument only narrows the
    ''' result when it is set. A False flag or a null or empty string adds no condition, so passing
    ''' (Nothing, Nothing, False, False) returns every row of the company.
    ''' </summary>
    Public Function SQL_DSTabARTICOLI_POS_VB(strIntIDPulsante As String, strIntIDCategoria As String, bit_CategPos As Boolean, bit_ArticoloPos As Boolean) As DataSet

        Dim strSQLWHERE As New Text.StringBuilder()

        ' A flag adds its filter only when it is True, so False means "either kind" rather than
        ' "not this kind". VB writes True as the text 'True', which SQL Server converts to bit 1.
        If bit_CategPos = True Then
            strSQLWHERE.Append(" AND bitCategPos = '" & bit_CategPos & "'")
        End If
        If bit_ArticoloPos = True Then
            strSQLWHERE.Append(" AND bitArticoloPos = '" & bit_ArticoloPos & "'")
        End If

        ' In VB a String compared with Nothing treats null and "" alike, so both skip the filter.
        ' Non-numeric text makes Convert.ToInt32 throw before any query runs. Example: ("3", "12",
        ' False, True) gives ... AND bitArticoloPos = 'True' AND IDPulsante = '3' AND IDCategoria
        ' = '12'.
        If strIntIDPulsante <> Nothing Then
            Dim IntIDPulsante As Integer = Convert.ToInt32(strIntIDPulsante)
            strSQLWHERE.Append(" AND IDPulsante = '" & IntIDPulsante & "'")
        End If
        If strIntIDCategoria <> Nothing Then
            Dim IntIDCategoria As Integer = Convert.ToInt32(strIntIDCategoria)
            strSQLWHERE.Append(" AND IDCategoria = '" & IntIDCategoria & "'")
        End If

        Dim dataSet As DataSet
        dataSet = New DataSet

        Dim strSQL As String
        ' The company filter always comes first, and each optional condition starts with " AND ",
        ' so the conditions chain after it in any combination.
        strSQL = "SELECT * FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "'" & strSQLWHERE.ToString.Substring(0) & "ORDER BY IDPulsante"

        Dim myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim myDataAdapter As New SqlClient.SqlDataAdapter(strSQL, myConnection)

        Try
            myConnection.Open()
            myDataAdapter.Fill(dataSet, "ARTICOLI_POS_VB")
        Finally
            myConnection.Close()
        End Try

        Return dataSet

    End Function
    ''' <summary>
    ''' Reports whether the current company has at least one category button, by counting its rows
    ''' with bitCategPos set. If the connection or query throws, the empty Catch lets the function
    ''' end without a Return, so it gives False, the Boolean default.
    ''' </summary>
    Public Function SQL_verEsistenzaCategorieInserite() As Boolean
        Try

            Dim bolValore As Boolean
            Dim bit_CategoriaPos As Boolean = True

            ' prepara stringa SQL
            Dim stringaSQL As String
            stringaSQL = " SELECT COUNT(*) FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND bitCategPos = '" & bit_CategoriaPos & "'"

            Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

                myConnection.Open()
                Dim valore As Integer = Convert.ToInt32(myCommand.ExecuteScalar())

                If valore = 0 Then 'se è ZERO allora non esiste
                    bolValore = False
                Else 'se è UNO allora esiste qualcosa
                    bolValore = True
                End If
                myConnection.Close()
            End Using
            Return bolValore

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reports whether the category intiDCateg of the current company already holds at least one
    ''' item button. An exception reaches the caller.
    ''' </summary>
    Public Function SQL_verEsistenzaPulsantePerCategoria(intiDCateg As Integer) As Boolean
        Try

            Dim bolValore As Boolean
            Dim bit_ArticoloPos As Boolean = True

            ' prepara stringa SQL
            Dim stringaSQL As String
            stringaSQL = " SELECT COUNT(*) FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND bitArticoloPos = '" & bit_ArticoloPos & "' AND IDCategoria = '" & intiDCateg & "'"

            Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

                myConnection.Open()
                Dim valore As Integer = Convert.ToInt32(myCommand.ExecuteScalar())

                If valore = 0 Then 'se è ZERO allora non esiste
                    bolValore = False
                Else 'se è UNO allora esiste qualcosa
                    bolValore = True
                End If
                myConnection.Close()
            End Using
            Return bolValore

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Counts the current company's rows with the given IDPulsante, optionally narrowed to a
    ''' category and to item buttons. It returns True when the count is above zero and False when it
    ''' is zero. Any exception reaches the caller.
    ''' </summary>
    Public Function SQL_verEsistenzaPulsante(intIDPulsante As Integer, strIntIDCategoria As Integer, strbitArticoloPos As String) As Boolean
        Try

            Dim strSQLWHERE As New Text.StringBuilder()
            Dim bit_ArticoloPos As Boolean = True

            ' Despite its name this parameter is an Integer, so comparing it with Nothing means
            ' comparing with 0. Category 0 therefore adds no category filter.
            If strIntIDCategoria <> Nothing Then
                Dim IntIDCategoria As Integer = strIntIDCategoria
                strSQLWHERE.Append(" AND IDCategoria = '" & IntIDCategoria & "'")
            End If

            'in questa sottoroutine lo uso solo per verificare NUM PULSANTE presente nella CATEGORIA PADRE
            If strbitArticoloPos <> Nothing Then
                ' Only the emptiness of strbitArticoloPos matters: any non-empty text, even
                ' "False", adds the condition bitArticoloPos = True taken from the local flag.
                strSQLWHERE.Append(" AND bitArticoloPos = '" & bit_ArticoloPos & "'")
            End If

            Dim bolValore As Boolean

            ' prepara stringa SQL
            Dim stringaSQL As String
            ' Example: button 4, category 2, flag text "x" gives IDAzienda = 'n' AND IDPulsante =
            ' '4' AND IDCategoria = '2' AND bitArticoloPos = 'True'.
            stringaSQL = " SELECT COUNT(*) FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDPulsante = '" & intIDPulsante & "'" & strSQLWHERE.ToString.Substring(0)

            Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

                myConnection.Open()
                Dim valore As Integer = Convert.ToInt32(myCommand.ExecuteScalar())

                If valore = 0 Then 'se è ZERO allora non esiste
                    bolValore = False
                Else 'se è UNO allora esiste qualcosa
                    bolValore = True
                End If
                myConnection.Close()
            End Using
            Return bolValore

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Inserts one button row for the current company, using named parameters for every value.
    ''' Parameter order in the collection does not matter because SqlClient binds by name.
    ''' </summary>
    Public Sub SQL_RegistraInARTICOLI_POS_VB(intIDcateg As Integer, strIDArticolo As String, strIDCodIva As String, strAliqIva As String, strCateg As String, bit_categPos As Boolean, bit_artPos As Boolean, strDescrBtn As String, intIDPulsante As Integer, bit_PrezzoDaListino As Boolean, valPrezzo As Decimal, valPrzIvato As Decimal)

        ' prepara stringa SQL
        Dim stringaSQL As String
        stringaSQL = "INSERT INTO ARTICOLI_POS_VB " _
                      & "([IDCategoria], [IDArticolo], [IDCodIva], [AliqIva], [categoria], " _
                      & "[bitCategPos], [bitArticoloPos], [DescrBtn], [IDPulsante], " _
                      & "[bitPrezzoDaListino], [prezzo], [prezzoIvato], [IDAzienda]) " _
                      & "VALUES (@IDCategoria, @IDArticolo, @IDCodIva, @AliqIva, @categoria, " _
                      & "@bitCategPos, @bitArticoloPos, @DescrBtn, @IDPulsante, " _
                      & "@bitPrezzoDaListino, @prezzo, @prezzoIvato, @IDAzienda) "

        Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)
            ' IDAzienda never comes from the caller. It is always the current company, so the row
            ' is visible to the company-filtered queries above.
            myCommand.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)

            myCommand.Parameters.AddWithValue("@IDCategoria", intIDcateg)

            ' Only a null string becomes DBNull. An empty or non-numeric string reaches
            ' Convert.ToInt32 and throws here, outside the Try below, so the exception goes to the
            ' caller rather than to a message box.
            If strIDArticolo Is Nothing Then
                myCommand.Parameters.AddWithValue("@IDArticolo", DBNull.Value)
            Else
                Dim IntIDArticolo As Integer = Convert.ToInt32(strIDArticolo)
                myCommand.Parameters.AddWithValue("@IDArticolo", IntIDArticolo)
            End If

            If strIDCodIva Is Nothing Then
                myCommand.Parameters.AddWithValue("@IDCodIva", DBNull.Value)
            Else
                Dim IntIDCodIva As Integer = Convert.ToInt32(strIDCodIva)
                myCommand.Parameters.AddWithValue("@IDCodIva", IntIDCodIva)
            End If

            If strAliqIva Is Nothing Then
                myCommand.Parameters.AddWithValue("@AliqIva", DBNull.Value)
            Else
                ' The rate text is parsed as Single using the current culture's decimal separator
                ' and then rounded by CInt, which rounds halves to even. So 22.7 is stored as 23
                ' and 10.5 as 10.
                Dim IntiAliq As Integer = CInt(Convert.ToSingle(strAliqIva))
                myCommand.Parameters.AddWithValue("@AliqIva", IntiAliq)
            End If

            myCommand.Parameters.AddWithValue("@categoria", strCateg)
            myCommand.Parameters.AddWithValue("@bitCategPos", bit_categPos)
            myCommand.Parameters.AddWithValue("@bitArticoloPos", bit_artPos)
            myCommand.Parameters.AddWithValue("@DescrBtn", strDescrBtn)
            myCommand.Parameters.AddWithValue("@IDPulsante", intIDPulsante)
            myCommand.Parameters.AddWithValue("@bitPrezzoDaListino", bit_PrezzoDaListino)
            myCommand.Parameters.AddWithValue("@prezzo", valPrezzo)
            myCommand.Parameters.AddWithValue("@prezzoIvato", valPrzIvato)

            'apri connessione
            Try
                ' Only failures while opening or executing are caught. They are shown to the user
                ' in a message box, and the method then returns normally with nothing inserted.
                myConnection.Open()
                Dim rowsAffected As Integer = myCommand.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                myConnection.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Overwrites every column of the row whose ID is intID with the given values, including
    ''' IDAzienda, which is always set to the current company. The null-to-DBNull and number
    ''' conversions match the insert. There is no Try, so conversion, connection and SQL errors all
    ''' reach the caller.
    ''' </summary>
    Public Sub SQL_ModificaInARTICOLI_POS_VB(intIDcateg As Integer, strIDArticolo As String, strIDCodIva As String, strAliqIva As String, strCateg As String, bit_categPos As Boolean, bit_artPos As Boolean, strDescrBtn As String, intIDPulsante As Integer, bit_PrezzoDaListino As Boolean, valPrezzo As Decimal, valPrzIvato As Decimal, intID As Integer)

        ' prepara stringa SQL
        Dim stringaSQL As String
        ' Values are parameters, but the row key is concatenated into the WHERE text. If no row
        ' has that ID, the update affects 0 rows without error.
        stringaSQL = "UPDATE ARTICOLI_POS_VB SET [IDCategoria] = @IDCategoria " _
                &
                ",[IDArticolo] = @IDArticolo " _
                &
                ",[IDCodIva] = @IDCodIva " _
                &
                ",[AliqIva] = @AliqIva " _
                &
                ",[categoria] = @categoria " _
                &
                ",[bitCategPos] = @bitCategPos " _
                &
                ",[bitArticoloPos] = @bitArticoloPos " _
                &
                ",[DescrBtn] = @DescrBtn " _
                &
                ",[IDPulsante] = @IDPulsante " _
                &
                ",[bitPrezzoDaListino] = @bitPrezzoDaListino " _
                &
                ",[prezzo] = @prezzo " _
                &
                ",[prezzoIvato] = @prezzoIvato " _
                &
                ",[IDAzienda] = @IDAzienda  WHERE ID = '" & intID & "'"

        Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

            myCommand.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)

            myCommand.Parameters.AddWithValue("@IDCategoria", intIDcateg)

            If strIDArticolo Is Nothing Then
                myCommand.Parameters.AddWithValue("@IDArticolo", DBNull.Value)
            Else
                Dim IntIDArticolo As Integer = Convert.ToInt32(strIDArticolo)
                myCommand.Parameters.AddWithValue("@IDArticolo", IntIDArticolo)
            End If

            If strIDCodIva Is Nothing Then
                myCommand.Parameters.AddWithValue("@IDCodIva", DBNull.Value)
            Else
                Dim IntIDCodIva As Integer = Convert.ToInt32(strIDCodIva)
                myCommand.Parameters.AddWithValue("@IDCodIva", IntIDCodIva)
            End If

            If strAliqIva Is Nothing Then
                myCommand.Parameters.AddWithValue("@AliqIva", DBNull.Value)
            Else
                Dim IntiAliq As Integer = CInt(Convert.ToSingle(strAliqIva))
                myCommand.Parameters.AddWithValue("@AliqIva", IntiAliq)
            End If

            myCommand.Parameters.AddWithValue("@categoria", strCateg)
            myCommand.Parameters.AddWithValue("@bitCategPos", bit_categPos)
            myCommand.Parameters.AddWithValue("@bitArticoloPos", bit_artPos)
            myCommand.Parameters.AddWithValue("@DescrBtn", strDescrBtn)
            myCommand.Parameters.AddWithValue("@IDPulsante", intIDPulsante)
            myCommand.Parameters.AddWithValue("@bitPrezzoDaListino", bit_PrezzoDaListino)
            myCommand.Parameters.AddWithValue("@prezzo", valPrezzo)
            myCommand.Parameters.AddWithValue("@prezzoIvato", valPrzIvato)

            'apri connessione
            myConnection.Open()
            Dim rowsAffected As Integer = myCommand.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            myConnection.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Deletes the row with the given ID, whatever company it belongs to. The connection is opened
    ''' before the command is built and closed explicitly at the end, not by a Using block.
    ''' </summary>
    Public Sub SQL_Elimina_ARTICOLI_POS_VB(intID As Integer)

        Dim myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)

        'apri connessione
        myConnection.Open()

        ' prepara stringa SQL
        Dim stringaSQL As String
        stringaSQL = "DELETE FROM ARTICOLI_POS_VB " &
                      " WHERE ID = '" & intID & "'"

        ' crea comando
        Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

        ' esegui comando
        Try
            myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Proposes the next category button number for the current company: the highest IDPulsante
    ''' among its category rows plus one. Two callers running at once can get the same number, since
    ''' nothing is reserved until a row is inserted.
    ''' </summary>
    Public Function SQL_NuovoIDPulsanteCateg() As Integer

        Dim lastReadInsert As Integer

        Dim bit_CategPos As Boolean = True

        'segnatura ultimo movimento
        Dim stringaSQL As String
        ' MAX covers only rows with bitCategPos set, so item buttons never influence category
        ' numbering.
        stringaSQL = "SELECT MAX(IDPulsante) AS LastIDTab FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND bitCategPos = '" & bit_CategPos & "'"
        Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

            Try
                myConnection.Open()
                Dim valore As Object = myCommand.ExecuteScalar()
                If Not IsDBNull(valore) Then lastReadInsert = Convert.ToInt32(valore)
                ' On an Integer, Nothing is 0, so this branch catches a maximum of 0: a maximum of
                ' 0 gives 1, and a maximum of 7 gives 8.
                If lastReadInsert = Nothing Then
                    lastReadInsert = 1
                Else
                    lastReadInsert += 1
                End If

                ' When opening or reading throws, the message is written to the console and
                ' execution falls off the end of the function, which then returns 0, the Integer
                ' default.
                Return lastReadInsert

            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Same numbering as for categories, but counted separately inside each category. Category 3
    ''' with item buttons 1, 2 and 5 gives 6, while an item button in category 4 is not affected.
    ''' </summary>
    Public Function SQL_NuovoIDPulsanteArt(intIDCategoria As Integer) As Integer

        Dim lastReadInsert As Integer

        Dim bit_ArticoloPos As Boolean = True

        'segnatura ultimo movimento
        Dim stringaSQL As String
        stringaSQL = "SELECT MAX(IDPulsante) AS LastIDTab FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND bitArticoloPos = '" & bit_ArticoloPos & "' AND IDCategoria = '" & intIDCategoria & "'"
        Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

            Try
                myConnection.Open()
                Dim valore As Object = myCommand.ExecuteScalar()
                If Not IsDBNull(valore) Then lastReadInsert = Convert.ToInt32(valore)
                If lastReadInsert = Nothing Then
                    lastReadInsert = 1
                Else
                    lastReadInsert += 1
                End If

                Return lastReadInsert

            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the lowest IDPulsante among the current company's category buttons, that is, the
    ''' first category in button order. For category buttons 2, 5 and 9 it returns 2.
    ''' </summary>
    Public Function SQL_selprimoid_BtnCateg() As Integer
        Dim bit_CategPos As Boolean = True

        Dim stringaSQL As String


        'seleziona il primo IDPulsante delle categorie in articoli_pos_vb
        stringaSQL = "SELECT MIN(IDPulsante) AS UltimoID FROM ARTICOLI_POS_VB WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND bitCategPos = '" & bit_CategPos & "'"
        Using myConnection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim myCommand As New SqlClient.SqlCommand(stringaSQL, myConnection)

            Try
                myConnection.Open()
                ' Unlike the MAX functions, nothing is added to the result. Any exception is
                ' written to the console, and the function then returns 0.
                Return Convert.ToInt32(myCommand.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Function
End Module
