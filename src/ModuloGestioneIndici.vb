Imports System.Data.SqlClient

Module ModuloGestioneIndici
    ''' <summary>
    ''' Holds one index to ensure: its name, its table, and the CREATE statement that is run
    ''' verbatim when the index is absent. SqlCreate must create an index with exactly NomeIndice on
    ''' NomeTabella, or the existence check will never find it and the statement will be run again
    ''' on every pass.
    ''' </summary>
    Public Class IndiceDefinizione
        Public Property NomeIndice As String
        Public Property NomeTabella As String
        Public Property SqlCreate As String

        Public Sub New(nome As String, tabella As String, sql As String)
            Me.NomeIndice = nome
            Me.NomeTabella = tabella
            Me.SqlCreate = sql
        End Sub
    End Class

    ''' <summary>
    ''' Counts matching rows in sys.indexes on the caller's already open connection. OBJECT_ID
    ''' yields NULL for an unknown table, so nothing matches and the result is False.
    ''' </summary>
    Public Function IndiceEsiste(conn As SqlConnection, nomeIndice As String, nomeTabella As String) As Boolean
        Dim query As String = "SELECT COUNT(*) FROM sys.indexes WHERE name = @nomeIndice AND object_id = OBJECT_ID(@nomeTabella)"
        Using cmd As New SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("@nomeIndice", nomeIndice)
            cmd.Parameters.AddWithValue("@nomeTabella", nomeTabella)
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>
    ''' Returns True only when the index was missing and the CREATE ran without error. Both "already
    ''' present" and any exception return False, and the exception is only written to the console,
    ''' so callers cannot tell those two cases apart.
    ''' </summary>
    Public Function CreaIndiceSeManca(conn As SqlConnection, indice As IndiceDefinizione) As Boolean
        Try
            If Not IndiceEsiste(conn, indice.NomeIndice, indice.NomeTabella) Then
                Using cmd As New SqlCommand(indice.SqlCreate, conn)
                    cmd.ExecuteNonQuery()
                End Using
                Return True ' Indice creato
            Else
                Return False ' Indice già esistente
            End If
        Catch ex As Exception
            Console.WriteLine("Errore creazione indice " & indice.NomeIndice & ": " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens one connection and reuses it for every check and create in the list. An exception from
    ''' Open is not caught here and reaches the caller. Example: 5 definitions with 2 missing gives
    ''' "Sono stati aggiornati 2 indici, 3 indici già esistenti o con errori."; an empty list gives
    ''' 0 and 0.
    ''' </summary>
    Public Function AggiornaIndiciDatabase(connectionString As String, listaIndici As List(Of IndiceDefinizione)) As String
        Dim output As String = String.Empty
        Dim counter As Integer = 0
        ' Counts indexes that already existed together with those that failed.
        Dim counter1 As Integer = 0

        Using conn As New SqlConnection(connectionString)
            conn.Open()

            For Each idx In listaIndici
                If CreaIndiceSeManca(conn, idx) Then
                    Console.WriteLine("Indice creato: " & idx.NomeIndice)
                    counter += 1
                Else
                    Console.WriteLine("Indice già esistente o errore: " & idx.NomeIndice)
                    counter1 += 1
                End If
            Next
        End Using

        Return String.Format("Sono stati aggiornati {0} indici, {1} indici già esistenti o con errori.", counter, counter1)
    End Function

End Module
