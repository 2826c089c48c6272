Imports System.Data.SqlClient

Namespace My

    ''' <summary>
    ''' Parte di MyApplication (My.Application) scritta a mano: la verifica della connessione al
    ''' database, chiamata all'avvio dal pannello principale e dalla finestra PathStrConnessione.
    ''' </summary>
    Partial Friend Class MyApplication

        ''' <summary>
        ''' True se il database dell'azienda corrente (DB_connessione.strConnServer) risponde. Se
        ''' non risponde e mostraMessaggio è True, mostra l'errore.
        ''' </summary>
        Public Function TestConnessioneSqlCorrente(ByVal mostraMessaggio As Boolean) As Boolean
            Dim errore As String = Nothing
            If ProvaConnessioneSql(Global.ObveVik.DB_connessione.strConnServer(), errore) Then Return True
            If mostraMessaggio Then
                MessageBox.Show("Impossibile connettersi al database." & vbCrLf & vbCrLf & errore & vbCrLf & vbCrLf &
                                "Verificare il server e la stringa di connessione.",
                                Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Return False
        End Function

        ''' <summary>
        ''' True se il database di connString risponde a SELECT 1 entro 5 secondi; altrimenti
        ''' errore riceve il messaggio dell'eccezione.
        ''' </summary>
        Public Function ProvaConnessioneSql(ByVal connString As String, ByRef errore As String) As Boolean
            Try
                Dim builder As New SqlConnectionStringBuilder(connString)
                builder.ConnectTimeout = 5
                Using cn As New SqlConnection(builder.ConnectionString)
                    cn.Open()
                    Using cmd As New SqlCommand("SELECT 1", cn)
                        cmd.ExecuteScalar()
                    End Using
                End Using
                Return True
            Catch ex As Exception
                errore = ex.Message
                Return False
            End Try
        End Function

    End Class

End Namespace
