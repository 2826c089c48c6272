Imports System.Data.SqlClient

''' <summary>
''' Stringhe di connessione al SQL Server. La base è l'impostazione AMDatabaseConnectionString
''' (app.config); l'archivio (database) dell'azienda su cui si lavora cambia solo il catalogo.
''' </summary>
Module DB_connessione

    ''' <summary>
    ''' Nome del database (AZIENDA.NomeArchivio) dell'azienda corrente, impostato quando si sceglie
    ''' l'archivio. Vuoto = il catalogo scritto nella stringa di configurazione (AMDatabase).
    ''' </summary>
    Public strNomeDBCorrente As String = ""

    ''' <summary>
    ''' Stringa di connessione della configurazione, sul database principale.
    ''' </summary>
    Public Function GetConnectionString() As String
        Return My.Settings.AMDatabaseConnectionString
    End Function

    ''' <summary>
    ''' Stringa di connessione del database dell'azienda corrente.
    ''' </summary>
    Public Function strConnServer() As String
        If VerificaLunghezzaNulla.Len2(strNomeDBCorrente) = 0 Then Return GetConnectionString()
        Return ChangeDatabaseInConnectionString(GetConnectionString(), strNomeDBCorrente)
    End Function

    ''' <summary>
    ''' Restituisce la stringa di connessione con il catalogo (Initial Catalog) sostituito da
    ''' nomeDatabase; il resto (server, utente, opzioni) resta invariato.
    ''' </summary>
    Public Function ChangeDatabaseInConnectionString(ByVal connString As String, ByVal nomeDatabase As String) As String
        Dim builder As New SqlConnectionStringBuilder(connString)
        builder.InitialCatalog = nomeDatabase
        Return builder.ConnectionString
    End Function

End Module
