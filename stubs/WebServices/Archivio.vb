' Stand-in: accesso all'archivio proprio di un servizio web (SQL Server stand-in su 127.0.0.1:14330, oppure
' MariaDB diretto quando la stringa di connessione contiene "Port="). Esegue i testi SQL che il programma invia
' e le scritture delle operazioni strutturate.
Imports System.Data.Common
Imports Microsoft.Data.SqlClient
Imports MySqlConnector

''' <summary>
''' Wraps one connection string and picks the provider from it: any "Port=" sends every call through
''' MySqlConnector, otherwise through Microsoft.Data.SqlClient, with backtick or bracket quoting and
''' column types to match. Each public call opens its own connection through Apri, runs one command
''' and disposes it, and Apri(True) connects without the target database so CreaDatabase can run
''' before that database exists. Column lists are read with a query that returns no rows and are
''' cached under a lock, ignoring case. CambiaDatabase clears that cache, and EsisteTabella counts
''' any DbException from that read as a missing table.
''' </summary>
Public Class Archivio

    Private _connessione As String
    Public ReadOnly MariaDB As Boolean
    Private ReadOnly _colonne As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

    Public Sub New(connessione As String)
        _connessione = connessione
        MariaDB = connessione.IndexOf("Port=", StringComparison.OrdinalIgnoreCase) >= 0
    End Sub

    Public ReadOnly Property NomeDatabase As String
        Get
            Return If(MariaDB, New MySqlConnectionStringBuilder(_connessione).Database, New SqlConnectionStringBuilder(_connessione).InitialCatalog)
        End Get
    End Property

    ''' <summary>Passa a un altro database sullo stesso server (login del servizio di sincronizzazione).</summary>
    Public Sub CambiaDatabase(nome As String)
        If MariaDB Then
            _connessione = New MySqlConnectionStringBuilder(_connessione) With {.Database = nome}.ConnectionString
        Else
            _connessione = New SqlConnectionStringBuilder(_connessione) With {.InitialCatalog = nome}.ConnectionString
        End If
        SyncLock _colonne
            _colonne.Clear()
        End SyncLock
    End Sub

    Private Function Apri(Optional senzaDatabase As Boolean = False) As DbConnection
        Dim cn As DbConnection
        If MariaDB Then
            Dim b As New MySqlConnectionStringBuilder(_connessione)
            If senzaDatabase Then b.Database = ""
            cn = New MySqlConnection(b.ConnectionString)
        Else
            Dim b As New SqlConnectionStringBuilder(_connessione)
            If senzaDatabase Then b.InitialCatalog = "master"
            cn = New SqlConnection(b.ConnectionString)
        End If
        cn.Open()
        Return cn
    End Function

    ''' <summary>Crea il database del servizio se manca.</summary>
    Public Sub CreaDatabase()
        Using cn = Apri(True)
            Dim nome As String = NomeDatabase
            Esegui(cn, If(MariaDB, "CREATE DATABASE IF NOT EXISTS `" & nome & "`",
                                   "IF DB_ID('" & nome & "') IS NULL CREATE DATABASE [" & nome & "]"), Nothing)
        End Using
    End Sub

    Public Function Comando(sql As String, Optional parametri As List(Of DbParameter) = Nothing) As Integer
        Using cn = Apri()
            Return Esegui(cn, sql, parametri)
        End Using
    End Function

    Private Function Esegui(cn As DbConnection, sql As String, parametri As List(Of DbParameter)) As Integer
        Using cmd = cn.CreateCommand()
            cmd.CommandText = sql
            If parametri IsNot Nothing Then cmd.Parameters.AddRange(parametri.ToArray())
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalare(sql As String) As Object
        Using cn = Apri(), cmd = cn.CreateCommand()
            cmd.CommandText = sql
            Dim v As Object = cmd.ExecuteScalar()
            Return If(v Is DBNull.Value, Nothing, v)
        End Using
    End Function

    Public Function LeggiDataSet(sql As String, nomeTabella As String) As Global.System.Data.DataSet
        Dim ds As New Global.System.Data.DataSet("NewDataSet")
        Dim t As New DataTable(If(String.IsNullOrEmpty(nomeTabella), "Table", nomeTabella))
        Using cn = Apri(), cmd = cn.CreateCommand()
            cmd.CommandText = sql
            Using r = cmd.ExecuteReader()
                t.Load(r)
            End Using
        End Using
        ds.Tables.Add(t)
        Return ds
    End Function

    ''' <summary>Le colonne reali di una tabella dell'archivio (lette una volta).</summary>
    Public Function Colonne(tabella As String) As List(Of String)
        SyncLock _colonne
            Dim c As List(Of String) = Nothing
            If _colonne.TryGetValue(tabella, c) Then Return c
        End SyncLock
        Dim l As New List(Of String)
        Using cn = Apri(), cmd = cn.CreateCommand()
            cmd.CommandText = "SELECT * FROM " & Quota(tabella) & " WHERE 1 = 0"
            Using r = cmd.ExecuteReader()
                For i = 0 To r.FieldCount - 1
                    l.Add(r.GetName(i))
                Next
            End Using
        End Using
        SyncLock _colonne
            _colonne(tabella) = l
        End SyncLock
        Return l
    End Function

    Public Function EsisteTabella(tabella As String) As Boolean
        Try
            Colonne(tabella)
            Return True
        Catch ex As DbException
            Return False
        End Try
    End Function

    Public Function Quota(nome As String) As String
        Return If(MariaDB, "`" & nome & "`", "[" & nome & "]")
    End Function

    Public Function Parametro(nome As String, valore As Object) As DbParameter
        Dim p As DbParameter = If(MariaDB, CType(New MySqlParameter(), DbParameter), New SqlParameter())
        p.ParameterName = "@" & nome
        p.Value = If(valore, DBNull.Value)
        Return p
    End Function

    ''' <summary>Tipi di colonna per le tabelle che il servizio crea da sé.</summary>
    Public Function TipoColonna(tipo As String) As String
        Select Case tipo
            Case "id" : Return If(MariaDB, "INT AUTO_INCREMENT PRIMARY KEY", "INT IDENTITY(1,1) PRIMARY KEY")
            Case "int" : Return "INT NULL"
            Case "dec" : Return "DECIMAL(18,4) NULL"
            Case "bool" : Return If(MariaDB, "TINYINT(1) NOT NULL DEFAULT 0", "BIT NOT NULL DEFAULT 0")
            Case "date" : Return "DATETIME NULL"
            Case Else : Return "NVARCHAR(255) NULL"
        End Select
    End Function

    ''' <summary>Copia la struttura (senza dati) di ogni tabella del database modello che qui manca.</summary>
    Public Sub CopiaStruttura(modello As String)
        Dim tabelle As New List(Of String)
        Dim sorgente As New Archivio(_connessione)
        sorgente.CambiaDatabase(modello)
        Using cn = sorgente.Apri(), cmd = cn.CreateCommand()
            cmd.CommandText = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE'" &
                              If(MariaDB, " AND TABLE_SCHEMA = '" & modello & "'", "")
            Using r = cmd.ExecuteReader()
                While r.Read()
                    tabelle.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each t In tabelle
            If EsisteTabella(t) Then Continue For
            Comando(If(MariaDB, "CREATE TABLE `" & t & "` LIKE `" & modello & "`.`" & t & "`",
                                "SELECT TOP 0 * INTO [dbo].[" & t & "] FROM [" & modello & "].[dbo].[" & t & "]"))
        Next
    End Sub

End Class
