' Reads, inserts, updates and deletes rows of the TabDichiarazioneIntento table through SqlClient.
' Each routine builds its own SQL, opens a connection from DB_connessione.strConnServer, runs one
' command and closes it, so no state is shared between calls. Only the delete catches errors; the
' others let exceptions reach the caller.
Imports System.Data.SqlClient
Imports System.Text

Module Mod_SQL_DichiarazioneIntento


#Region "DICHIARAZIONE DI INTENTO"

    ''' <summary>
    ''' Removes the single declaration whose IDDicIntento matches; the integer is embedded as a
    ''' quoted literal that SQL Server converts back to a number.
    ''' </summary>
    Public Sub SQL_DeleteDichiarazioni(ByVal intID As Integer)

        Try

            Dim strConn As String
            Dim strSQL As String

            strConn = DB_connessione.strConnServer()

            Using myconnection2 As New SqlConnection(strConn)
            myconnection2.Open()

            strSQL = "DELETE FROM TabDichiarazioneIntento " &
                     " WHERE IDDicIntento ='" & intID & "'"

            Dim mycommand2 As New SqlCommand(strSQL, myconnection2)
            mycommand2.ExecuteNonQuery()
            myconnection2.Close()
            End Using

        Catch ex As Exception
            ' Failures are only written to the console, so the caller cannot tell whether the row
            ' was deleted.
            Console.WriteLine(ex.Message)
        End Try

    End Sub


    Public Sub SQL_UPDATE_DataRevoca(ByVal intID As Integer, ByVal strDataRevoca As String)

        Dim strSQL As String = "UPDATE TabDichiarazioneIntento SET[DataRevoca] = @DataRevoca WHERE IDDicIntento = '" & intID & "'"

        Using MyConn As New SqlConnection(DB_connessione.strConnServer)
            Dim MyComm As New SqlCommand(strSQL, MyConn)

            ' When Len2 accepts the text, it is parsed with CDate and stored through
            ' FormattaDataISO; otherwise DataRevoca is set to NULL, which clears an earlier
            ' revocation.
            If VerificaLunghezzaNulla.Len2(strDataRevoca) Then
                MyComm.Parameters.AddWithValue("@DataRevoca", FormattaDataISO(CDate(strDataRevoca)))
            Else
                MyComm.Parameters.AddWithValue("@DataRevoca", DBNull.Value)
            End If

            MyConn.Open()
            Dim myint As Integer = MyComm.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", myint)
            MyConn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' CDate throws on an unparsable received date before the connection opens, so nothing is
    ''' written in that case.
    ''' </summary>
    Public Sub SQL_INSERTInTabDichiarazioneIntento(ByVal intIDAnagrafica As Integer, ByVal strAnnoCompetenza As String, ByVal strNumProtocollo As String,
                                                   ByVal strTipoValidita As String, ByVal strDataRicevuta As String, ByVal valPlafond As Decimal)

        Dim strSQL As String

        strSQL = "INSERT INTO TabDichiarazioneIntento " &
                 "([IDAnagrafica], [AnnoCompetenza], [NumProtocollo], [DataRicevuta], [Tipo], [Plafond], [TotFatturato], [DataRevoca]) " &
                 "VALUES (@IDAnagrafica, @AnnoCompetenza, @NumProtocollo, @DataRicevuta, @Tipo, @Plafond ,@TotFatturato, @DataRevoca) "

        Using MyConn As New SqlConnection(DB_connessione.strConnServer)
            Dim MyComm As New SqlCommand(strSQL, MyConn)
            MyComm.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            MyComm.Parameters.AddWithValue("@AnnoCompetenza", strAnnoCompetenza)
            MyComm.Parameters.AddWithValue("@NumProtocollo", strNumProtocollo)
            MyComm.Parameters.AddWithValue("@DataRicevuta", FormattaDataISO(CDate(strDataRicevuta)))
            MyComm.Parameters.AddWithValue("@Tipo", strTipoValidita)
            ' A plafond of zero is stored as NULL rather than 0.
            If valPlafond = 0 Then
                MyComm.Parameters.AddWithValue("@Plafond", DBNull.Value)
            Else
                MyComm.Parameters.AddWithValue("@Plafond", valPlafond)
            End If

            'prevediamo in inserimento "0" come il campo FATTURATO
            MyComm.Parameters.AddWithValue("@TotFatturato", 0)
            ' Every new declaration starts unrevoked, with no revocation date.
            MyComm.Parameters.AddWithValue("@DataRevoca", DBNull.Value)

            MyConn.Open()
            Dim myint As Integer = MyComm.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", myint)
            MyConn.Close()
        End Using

    End Sub

    Public Function SQL_DS_DichiarazioneIntento(ByVal strCondizAND As String) As DataSet

        Dim strSQL As String

        Dim sb = New System.Text.StringBuilder
        ' The caller's text is appended verbatim after the fixed condition, so it must begin with
        ' AND and end with a space, because ORDER BY follows with no separator.
        If strCondizAND <> Nothing Then sb.Append(strCondizAND)

        ' Rows with IDAnagrafica 0 are always excluded, and the newest competence year comes
        ' first.
        strSQL = "SELECT IDDicIntento, IDAnagrafica, AnnoCompetenza, NumProtocollo, DataRicevuta, Tipo, Plafond, TotFatturato, DataRevoca " &
                 "FROM  TabDichiarazioneIntento " &
                 "WHERE (IDAnagrafica <> '0') " & sb.ToString.Substring(0) &
                 "ORDER BY AnnoCompetenza DESC"

        Using myConnection As New SqlConnection(DB_connessione.strConnServer)
        Dim myCommand As New SqlDataAdapter(strSQL, myConnection)
        Dim ds As New DataSet()
        myConnection.Open()
        ' The result table is named TabDichiarazioneIntento inside the returned DataSet.
        myCommand.Fill(ds, "TabDichiarazioneIntento")
        myConnection.Close()

        Return ds
        End Using
    End Function

#End Region

End Module
