' Queries, counts and deletes rows of Tab_CodiciISOStati on SQL Server, each method opening and
' closing its own connection from DB_connessione.strConnServer. Filters arrive as caller-built
' WHERE fragments, keyword included, appended verbatim after the table name. Error handling
' differs: the count and description lookups rethrow, while the delete only logs to the console.
Imports System.Text
Imports System.Data.SqlClient

Module ModSQL_Tab_CodiciISOStati

    ''' <summary>
    ''' Builds SELECT * with an optional WHERE fragment and an optional ORDER BY; Nothing or ""
    ''' skips either part. For ("WHERE ID = 3", "Descrizione") the query is SELECT * FROM
    ''' Tab_CodiciISOStati WHERE ID = 3 ORDER BY Descrizione.
    ''' </summary>
    Function SQL_DS_Tab_CodiciISOStati(ByVal strCondizWhere As String, strOrdinaPer As String) As DataSet

        Dim Sql As String
        Dim sb As New StringBuilder

        If strCondizWhere <> Nothing Then
            sb.Append(strCondizWhere)
        End If

        If strOrdinaPer <> Nothing Then
            sb.Append(" ORDER BY " & strOrdinaPer)
        End If

        Sql = "SELECT * FROM Tab_CodiciISOStati " & sb.ToString.Substring(0)

        ' Imposta la connessione e gli adattatori
        Using Conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(Sql, Conn)
        Dim ds As New DataSet

        Conn.Open()
        da.Fill(ds, "Tab_CodiciISOStati")
        Conn.Close()

        Return ds
        End Using
    End Function

    ''' <summary>
    ''' The error is logged and then rethrown with its original stack, so callers see failed counts
    ''' instead of a silent 0.
    ''' </summary>
    Function SQL_ContaNumRecord_Tab_CodiciISOStati(ByVal strCondizWhere As String) As Integer
        Try
            'crea la connessione al database 
            Dim sbWhere As New StringBuilder

            Dim Sql As String
            Sql = " SELECT COUNT(*) FROM Tab_CodiciISOStati " & strCondizWhere
            Using Conn As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As SqlCommand = New SqlCommand(Sql, Conn)
                Dim Righe As Integer
                Conn.Open()
                Righe = Convert.ToInt32(cmd.ExecuteScalar)
                Conn.Close()
                Return Righe
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row with the given ID; errors are only written to the console, so a failed
    ''' delete goes unnoticed by the caller.
    ''' </summary>
    Sub SQL_DeleteInTab_CodiciISOStati(ByVal intID As Integer)
        Try
            Dim Sql As String

            Using Conn As New SqlConnection(DB_connessione.strConnServer)
            Conn.Open()

            Sql = "DELETE FROM Tab_CodiciISOStati " & " WHERE ID= '" & intID & "'"
            Dim cmd As SqlCommand = New SqlCommand(Sql, Conn)
            cmd.ExecuteNonQuery()
            Conn.Close()
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row: Nothing when no row matches and
    ''' DBNull when Descrizione is null, both mapped to "". When several rows match, only the first
    ''' is used.
    ''' </summary>
    Public Function SQL_DescrizioneInTab_CodiciISOStati(ByVal strCondizWhere As String) As String
        'crea la connessione al database 
        Dim Sql As String
        Sql = "SELECT Descrizione FROM Tab_CodiciISOStati " & strCondizWhere
        Dim strDescrizione As String
        Dim Conn As New SqlConnection(DB_connessione.strConnServer)
        Dim cmd As SqlCommand = New SqlCommand(Sql, Conn)
        Try
            Conn.Open()
            Dim objDescrizione As Object = cmd.ExecuteScalar
            If objDescrizione Is Nothing OrElse IsDBNull(objDescrizione) Then
                strDescrizione = ""
            Else
                strDescrizione = CStr(objDescrizione)
            End If

            Conn.Close()
        Catch ex As Exception
            Throw
        Finally
            ' Runs whether the lookup succeeds or throws, so the connection is always released.
            Conn.Dispose()
        End Try
        Return strDescrizione
    End Function

End Module
