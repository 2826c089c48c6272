' Reads and writes warehouse location data in SQL Server: it lists location entries and position
' entries per warehouse, and inserts, updates, deletes and counts the rows that link an article to
' a location and position. Each method opens its own connection from DB_connessione.strConnServer
' and closes it, so no connection state is kept between calls. Delete and count take a
' caller-built WHERE fragment appended verbatim, while inserts bind their values as parameters.
' The write methods show failures in a message box instead of throwing, and the count returns 0
' when its query fails.
Imports System.Text
Imports System.Data.SqlClient

Module ModSQL_TabUbicazioneArticolo

    Dim Sql As String
    Dim sb As New StringBuilder

    Dim strIntIDAzienda As String = Nothing

    ''' <summary>
    ''' Returns location entries ordered by Descrizione, filtered to one warehouse only when
    ''' strIDMagazzino is non-empty; VB compares Nothing as an empty string, so both Nothing and ""
    ''' skip the filter. A non-numeric ID makes Convert.ToInt32 throw. For "7" the query becomes
    ''' SELECT * FROM TabUbicazioneVoci WHERE IDMagazzino = '7'ORDER BY Descrizione, where the
    ''' closing quote separates the literal from ORDER BY.
    ''' </summary>
    Public Function SQL_DSTabUbicazioneVoci(ByVal strIDMagazzino As String) As DataSet

        Dim Sql As String
        Dim sb As New StringBuilder
        If strIDMagazzino <> Nothing Then
            Dim intIDMagazzino As Integer = Convert.ToInt32(strIDMagazzino)
            sb.Append("WHERE IDMagazzino = '" & intIDMagazzino & "'")
        End If

        Sql = "SELECT * FROM TabUbicazioneVoci " & sb.ToString.Substring(0) & "ORDER BY Descrizione"
        ' Imposta la connessione e gli adattatori
        Using Conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(Sql, Conn)
        Dim ds As New DataSet
        Conn.Open()
        da.Fill(ds, "TabUbicazioneVoci")
        Conn.Close()
        ' The DataSet is returned from inside Using; the connection is disposed on exit while the
        ' filled table stays usable by the caller.
        Return ds
        End Using
    End Function


    ''' <summary>
    ''' Same pattern as SQL_DSTabUbicazioneVoci, for position entries ordered by
    ''' DescrizionePosizione.
    ''' </summary>
    Public Function SQL_DSTabPosizioneArticolo(ByVal strIDMagazzino As String) As DataSet

        Dim Sql As String
        Dim sb As New StringBuilder
        If strIDMagazzino <> Nothing Then
            Dim intIDMagazzino As Integer = Convert.ToInt32(strIDMagazzino)
            sb.Append("WHERE IDMagazzino = '" & intIDMagazzino & "'")
        End If

        Sql = "SELECT * FROM TabPosizioneArticolo " & sb.ToString.Substring(0) & "ORDER BY DescrizionePosizione"

        Using Conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(Sql, Conn)
        Dim ds As New DataSet

        Conn.Open()
        da.Fill(ds, "TabPosizioneArticolo")
        Conn.Close()

        Return ds
        End Using
    End Function


    ''' <summary>
    ''' strWhere is appended verbatim, so the caller must include the WHERE keyword; an empty value
    ''' leaves no filter and removes every row of TabUbicazioneArticolo. Exceptions are not caught
    ''' here and reach the caller.
    ''' </summary>
    Public Sub SQL_Elimina_InTabUbicazioneArticolo(ByVal strWhere As String)

        Dim Sql As String

        Using Conn As New SqlConnection(DB_connessione.strConnServer)
        Conn.Open()

        Sql = "DELETE FROM TabUbicazioneArticolo " & strWhere
        Dim cmd As SqlCommand = New SqlCommand(Sql, Conn)
        cmd.ExecuteNonQuery()
        Conn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Rewrites the location and position of every row matching the article and warehouse.
    ''' IDMagazzino and IDArticolo are set to the same values they are matched on, so only
    ''' IDUbicazione and IDPosizione actually change.
    ''' </summary>
    Sub SQL_UpdateInTabUbicazioneArticolo(ByVal intIDMag As Integer,
                                          ByVal intIDArt As Integer,
                                          ByVal intIDUbicazione As Integer,
                                          ByVal intIDPosizione As Integer)

        Dim sql As String

        sql = "UPDATE TabUbicazioneArticolo SET" &
                " [IDMagazzino] = @IDMagazzino ," &
                "[IDArticolo] = @IDArticolo ," &
                "[IDUbicazione] = @IDUbicazione ," &
                "[IDPosizione] = @IDPosizione " &
                " WHERE IDArticolo ='" & intIDArt & "'" &
                " AND IDMagazzino = '" & intIDMag & "'"

        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@IDMagazzino", intIDMag)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArt)
            cmd.Parameters.AddWithValue("@IDUbicazione", intIDUbicazione)
            cmd.Parameters.AddWithValue("@IDPosizione", intIDPosizione)
            Try
                conn.Open()
                cmd.ExecuteNonQuery()
                conn.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Adds one link row with all four values bound as parameters; the affected-row count is only
    ''' written to the console.
    ''' </summary>
    Sub SQL_InsertInTabUbicazioneArticolo(ByVal intIDMag As Integer,
                                          ByVal intIDArt As Integer,
                                          ByVal intIDUbicazione As Integer,
                                          ByVal intIDPosizione As Integer)

        Dim sql As String

        sql = "INSERT INTO TabUbicazioneArticolo " &
                "([IDMagazzino], " &
                "[IDArticolo], " &
                "[IDUbicazione], " &
                "[IDPosizione]) VALUES " &
                "(@IDMagazzino, @IDArticolo, @IDUbicazione, @IDPosizione) "

        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@IDMagazzino", intIDMag)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArt)
            cmd.Parameters.AddWithValue("@IDUbicazione", intIDUbicazione)
            cmd.Parameters.AddWithValue("@IDPosizione", intIDPosizione)
            Try
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                conn.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Counts rows for a caller-built WHERE fragment that includes its keyword. Any failure is
    ''' swallowed and intNumRec keeps its default 0, so a result of 0 means either no matching rows
    ''' or a failed query.
    ''' </summary>
    Public Function SQL_ContaRecIn_TabUbicazioneArticolo(ByVal strCondizWhere As String) As Integer

        Dim Sql As String
        Sql = " SELECT COUNT(*) FROM TabUbicazioneArticolo " & strCondizWhere
        Dim intNumRec As Integer
        Using ConnA As New SqlConnection(DB_connessione.strConnServer)
            Dim cmdA As SqlCommand = New SqlCommand(Sql, ConnA)
            Try
                ConnA.Open()
                intNumRec = Convert.ToInt32(cmdA.ExecuteScalar)
            Catch ex As Exception
            End Try
        End Using
        Return intNumRec
    End Function


    ''' <summary>
    ''' Adds a location entry for a warehouse; errors are shown in a message box and not rethrown.
    ''' </summary>
    Sub SQL_InsertInTabUbicazioneVoci(ByVal strDescrizione As String, ByVal intIDMag As Integer)

        Dim sql As String

        sql = "INSERT INTO TabUbicazioneVoci " &
                "([Descrizione],[IDMagazzino]) VALUES " &
                "(@Descrizione, @IDMagazzino) "

        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@Descrizione", strDescrizione)
            cmd.Parameters.AddWithValue("@IDMagazzino", intIDMag)

            Try
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                conn.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Same as SQL_InsertInTabUbicazioneVoci, for a position entry in TabPosizioneArticolo.
    ''' </summary>
    Sub SQL_InsertInTabPosizioneArticolo(ByVal strDescrizionePosizione As String, ByVal intIDMag As Integer)

        Dim sql As String

        sql = "INSERT INTO TabPosizioneArticolo " &
                "([DescrizionePosizione],[IDMagazzino]) VALUES " &
                "(@DescrizionePosizione, @IDMagazzino) "

        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@DescrizionePosizione", strDescrizionePosizione)
            cmd.Parameters.AddWithValue("@IDMagazzino", intIDMag)

            Try
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                conn.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Sub


End Module
