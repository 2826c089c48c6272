''' <summary>
''' Wraps reads and writes of the UTENTI user table, plus one flag in TAB_PARAMETRI, in public
''' routines for the rest of the program. Queries and plain commands are built as SQL text and
''' passed to routines on cl. The last-access, insert and update routines open their own SqlClient
''' connection from DB_connessione.strConnServer and bind values as named parameters. When
''' bitModalitàWeb is True, those three routines delegate to myServiceEvraLix and SqlCodeInUtenti
''' returns a cached code, so the database is not touched. verificaPrivilegi relies on
''' SqlCodeInUtenti and reads one character of the user's Code string per permission position.
''' </summary>
Module Mod_SQL_UTENTI

    ''' <summary>
    ''' strCondizWhere is appended straight after the table name, so it must carry its own WHERE
    ''' keyword. For example, "WHERE Administrator = 1" with "Nominativo" produces "SELECT * FROM
    ''' UTENTI WHERE Administrator = 1 ORDER BY Nominativo".
    ''' </summary>
    Public Function SQL_DSTabUTENTI(ByVal strCondizWhere As String, ByVal strOrdinaPer As String) As DataSet
        '------------------------------------------------
        Dim strWHERE As New System.Text.StringBuilder
        Dim strSQL_UTENTI As String
        ' In VB a string compared with Nothing is treated as an empty string, so both Nothing and
        ' "" skip the clause.
        If strCondizWhere <> Nothing Then strWHERE.Append(strCondizWhere) ' Condizione WHERE 
        If strOrdinaPer <> Nothing Then strWHERE.Append(" ORDER BY " & strOrdinaPer) ' Ordinamento 
        '-- WHERE AND ORDER BY.....
        strSQL_UTENTI = "SELECT * FROM UTENTI " & strWHERE.ToString.Substring(0)
        Return cl._DataSet(strSQL_UTENTI, "UTENTI")
    End Function

    ''' <summary>
    ''' Returns the highest IDUtente currently in the table.
    ''' </summary>
    Public Function SQL_UltimoIDUTENTI() As Integer
        '------------------------------------------------
        '-- Ultimo ID inserito su UTENTI 
        Dim strSQL_UltimoIDUTENTI = "SELECT MAX(IDUtente) AS UltimoID FROM UTENTI "
        Return cl._sqlScalar_int(strSQL_UltimoIDUTENTI, Nothing)

    End Function

    ''' <summary>
    ''' The numeric ID is written into the SQL as a quoted literal, and SQL Server converts it for
    ''' the comparison with IDUtente.
    ''' </summary>
    Public Sub SQL_DeleteInUTENTI(ByVal intIDUtente As Integer)
        Try
            Dim strSQL_DeleteUSER = "DELETE FROM UTENTI  WHERE IDUtente = '" & intIDUtente & "'"
            cl._sql_comando(strSQL_DeleteUSER)
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            ' After logging the message, the exception is rethrown so the caller still sees the
            ' failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' As in SQL_DSTabUTENTI, strCondizWhere must start with WHERE if it is not empty; an empty
    ''' value counts every row.
    ''' </summary>
    Public Function SQL_ContaNumRecord_UTENTI(ByVal strCondizWhere As String) As Integer
        '------------------------------------------------
        Dim strWHERE As New System.Text.StringBuilder
        Dim strSQL As String = " SELECT COUNT(*) FROM UTENTI " & strCondizWhere
        Return cl._sqlScalar_int(strSQL, Nothing)
    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every row of TAB_PARAMETRI gets the same DBAttivaLogin
    ''' value. The Boolean is concatenated as the text True or False, which SQL Server accepts for a
    ''' bit column.
    ''' </summary>
    Public Sub SQL_AbilitaLoginUtentePerTutteLeAziende(ByVal bitLoginAttivo As Boolean)
        '------------------------------------------------
        Dim str_UpdateUtenti As String = "UPDATE TAB_PARAMETRI SET DBAttivaLogin = '" & bitLoginAttivo & "'"
        cl._sql_comando(str_UpdateUtenti)
    End Sub

    ''' <summary>
    ''' Only the date is bound as a parameter; the user ID is inlined as a quoted literal.
    ''' </summary>
    Public Sub SQL_ImpostaDataUltimoAccesso(ByVal intIDUtente As Integer, ByVal dataCorr As Date)
        '-- WEEEEEEEEEEEEEEEB
        If bitModalitàWeb = False Then
            '--------------------
            Dim sqlUPUsers As String = "UPDATE UTENTI SET [DataUltimoAccesso] = @DataUltimoAccesso " _
                                          & " WHERE IDUtente = '" & intIDUtente & "'"
            ' The Using block disposes the connection even if ExecuteNonQuery throws.
            Using sqlconn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim sqlComm As New SqlClient.SqlCommand(sqlUPUsers, sqlconn)
                sqlComm.Parameters.AddWithValue("@DataUltimoAccesso", dataCorr)
                sqlconn.Open()
                Dim rowsAffected As Integer = sqlComm.ExecuteNonQuery
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                sqlconn.Close()
            End Using
            '----------------------
        Else  '-- WEEEEEEEEEEEEEEEB
            ' In web mode the same arguments go to the service, and nothing here touches the local
            ' database.
            myServiceEvraLix.SQL_ImpostaDataUltimoAccesso(intIDUtente, dataCorr)
        End If
    End Sub

    ''' <summary>
    ''' New accounts are always inserted with SospendiAccount set to False; callers cannot choose it
    ''' here.
    ''' </summary>
    Public Sub SQL_INSERT_InUTENTI(ByVal strNominativo As String,
                                   ByVal strNomeUtente As String,
                                   ByVal strPassword As String,
                                   ByVal bitAdministrator As Boolean,
                                   ByVal strCode As String,
                                   ByVal strNOte As String)
        If bitModalitàWeb = False Then
            '---------------------
            Dim bitSospendiAccount = False
            Dim strCode2 As String = ""
            Dim sqlINSUser As String = " INSERT INTO UTENTI ([Nominativo],[NomeUtente],[Password],[Administrator],[SospendiAccount],[Code],[Note]) " _
                        & " VALUES (@Nominativo, @NomeUtente, @Password, @Administrator, @SospendiAccount, @Code, @Note)"
            Using sqlconn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim sqlComm As New SqlClient.SqlCommand(sqlINSUser, sqlconn)
                ' SqlClient matches parameters by name, so the order of these AddWithValue calls
                ' does not have to follow the column list.
                sqlComm.Parameters.AddWithValue("@Nominativo", strNominativo)
                sqlComm.Parameters.AddWithValue("@NomeUtente", strNomeUtente)
                sqlComm.Parameters.AddWithValue("@Password", strPassword)
                sqlComm.Parameters.AddWithValue("@Administrator", bitAdministrator)
                sqlComm.Parameters.AddWithValue("@Code", strCode)
                sqlComm.Parameters.AddWithValue("@Code2", strCode2)
                sqlComm.Parameters.AddWithValue("@SospendiAccount", bitSospendiAccount)
                sqlComm.Parameters.AddWithValue("@Note", strNOte)
                sqlconn.Open()
                Dim rowsAffected As Integer = sqlComm.ExecuteNonQuery
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                sqlconn.Close()
            End Using
            '---------------------
        Else
            myServiceEvraLix.SQL_INSERT_InUTENTI(strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, strNOte)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the insert, this routine overwrites every editable column, including SospendiAccount,
    ''' from the arguments.
    ''' </summary>
    Public Sub SQL_UPDATE_InUTENTI(ByVal strNominativo As String,
                                   ByVal strNomeUtente As String,
                                   ByVal strPassword As String,
                                   ByVal bitAdministrator As Boolean,
                                   ByVal strCode As String,
                                   ByVal intIDUtente As Integer,
                                   ByVal bitSospendiAccount As Boolean,
                                   ByVal strNOte As String)
        If bitModalitàWeb = False Then
            '--------------------
            Dim strCode2 As String = ""
            ' Both Code and Code2 are assigned from @Code, so after an update Code2 holds the same
            ' value as Code.
            Dim sqlUPUser As String = "UPDATE UTENTI SET [NomeUtente] = @NomeUtente" _
                                   & " ,[Password] = @Password" _
                                   & " ,[Nominativo] = @Nominativo" _
                                   & " ,[Administrator] = @Administrator " _
                                   & " ,[Code]= @Code " _
                                   & " ,[Code2]= @Code " _
                                   & " ,[SospendiAccount]= @SospendiAccount" _
                                   & " ,[Note]= @Note" _
                                   & " WHERE IDUtente = '" & intIDUtente & "'"
            Using sqlconn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim sqlComm As New SqlClient.SqlCommand(sqlUPUser, sqlconn)
                sqlComm.Parameters.AddWithValue("@Nominativo", strNominativo)
                sqlComm.Parameters.AddWithValue("@NomeUtente", strNomeUtente)
                sqlComm.Parameters.AddWithValue("@Password", strPassword)
                sqlComm.Parameters.AddWithValue("@Administrator", bitAdministrator)
                sqlComm.Parameters.AddWithValue("@SospendiAccount", bitSospendiAccount)
                sqlComm.Parameters.AddWithValue("@Code", strCode)
                sqlComm.Parameters.AddWithValue("@Code2", strCode2)
                sqlComm.Parameters.AddWithValue("@Note", strNOte)
                sqlconn.Open()
                Dim rowsAffected As Integer = sqlComm.ExecuteNonQuery
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                sqlconn.Close()
            End Using
            '--------------------
        Else
            myServiceEvraLix.SQL_UPDATE_InUTENTI(strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, intIDUtente, bitSospendiAccount, strNOte)
        End If
    End Sub

    ''' <summary>
    ''' npos is a 1-based position in the user's Code string, and the user has the right only if
    ''' that character is "1". For example, with Code "101", npos 3 passes, since lenCode is 2 and
    ''' character index 2 is "1", while npos 4 fails and shows the message.
    ''' </summary>
    Public Function verificaPrivilegi(ByVal npos As Integer, ByVal intIDUtente As Integer) As Boolean
        If bitModalitàWeb = True Then
            If StatoConnessione.ConnessioneInternet = False Then
                MessageBox.Show("Connessione a Internet assente." & vbCrLf,
                            "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Returning Nothing from a Boolean function yields False, so offline web users are
                ' denied without the second message box.
                Return Nothing
            End If
        End If
        '--- WEB E WINDOWS 
        Dim strVerCodePrivilegi As String = SqlCodeInUtenti(intIDUtente)
        ' Only user 1 gets this fallback; any other user with an empty code goes on to the check
        ' below and is refused.
        If VerificaLunghezzaNulla.Len2(strVerCodePrivilegi) = 0 And intIDUtente = 1 Then '-- 1 = Admin
            ' The forty "1" characters grant every position up to 40, and the value is also stored
            ' locally so this call succeeds right away.
            Dim strUpDateCode = "UPDATE UTENTI SET [Code] = '1111111111111111111111111111111111111111' WHERE [IDUtente] = 1 "
            cl._sql_comando(strUpDateCode)
            strVerCodePrivilegi = "1111111111111111111111111111111111111111"
        End If
        Dim lenCode = VerificaLunghezzaNulla.Len2(strVerCodePrivilegi) - 1
        ' AndAlso keeps Substring from running when npos lies past the end of the code.
        If lenCode >= npos - 1 AndAlso strVerCodePrivilegi.Substring(npos - 1, 1) = "1" Then
            '--- abilita
            Return True
        Else
            MessageBox.Show("Utente non abilitato per questa funzione!", "Privilegi insufficiente", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function


    ''' <summary>
    ''' Desktop mode reads the Code column each time; web mode returns _strCodePrivilegiWeb, which
    ''' this module never sets.
    ''' </summary>
    Public Function SqlCodeInUtenti(ByVal intID_Utente As Integer) As String
        '-- Recupera Code Utente 
        If bitModalitàWeb = False Then
            Dim strSQL_CodePrivilegi As String = "SELECT Code FROM UTENTI WHERE IDUtente = '" & intID_Utente & "'"
            Return cl.sqlScalar_str(strSQL_CodePrivilegi)
        Else
            '-- WEB 
            Return _strCodePrivilegiWeb
        End If
    End Function

End Module
