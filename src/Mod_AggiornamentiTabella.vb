Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Modifiche della struttura del database dell'azienda corrente (DB_connessione.strConnServer):
''' verifica, creazione, modifica ed eliminazione di tabelle e colonne tramite
''' INFORMATION_SCHEMA e ALTER TABLE. Gli errori SQL non interrompono l'avvio: sono scritti nel
''' log di debug e la procedura prosegue.
''' </summary>
Module Mod_AggiornamentiTabella

    ' *************************************************************
    '        V E R I F I C H E   (1 = esiste, 0 = non esiste)
    ' *************************************************************

    Public Function verificaEsistColonnaInDB(ByVal NomeTabella As String, ByVal NomeColonna As String) As Integer
        Return If(DatiColonna(NomeTabella, NomeColonna) IsNot Nothing, 1, 0)
    End Function

    Public Function verificaEsistTabellaInDB(ByVal NomeTabella As String) As Integer
        Return If(ContaRighe("SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = " & Testo(NomeTabella)) > 0, 1, 0)
    End Function

    ''' <summary>1 se sul server esiste il database indicato (es. "dbComuni"), altrimenti 0.</summary>
    Public Function verEsistenzaDB(ByVal NomeDatabase As String) As Integer
        Return If(ContaRighe("SELECT COUNT(*) FROM sys.databases WHERE name = " & Testo(NomeDatabase)) > 0, 1, 0)
    End Function

    ' *************************************************************
    '        M O D I F I C H E
    ' *************************************************************

    ''' <summary>Aggiunge la colonna (es. "nvarchar(100) NULL") se la tabella non la ha già.</summary>
    Public Sub CreaColonnaInDB(ByVal NomeTabella As String, ByVal NomeColonna As String, ByVal TipoColonna As String)
        If verificaEsistColonnaInDB(NomeTabella, NomeColonna) = 1 Then Exit Sub
        EseguiComando("ALTER TABLE " & Nome(NomeTabella) & " ADD " & Nome(NomeColonna) & " " & TipoColonna)
    End Sub

    ''' <summary>
    ''' Porta una colonna esistente al tipo indicato (es. "nvarchar(500) NULL", "decimal (18,6)").
    ''' Non fa nulla se la colonna manca o ha già quel tipo con dimensione uguale o maggiore, così
    ''' una colonna non viene mai ristretta.
    ''' </summary>
    Public Sub AumentaDimETipoColonna(ByVal NomeTabella As String, ByVal NomeColonna As String, ByVal TipoColonna As String)
        Dim colonna As DataRow = DatiColonna(NomeTabella, NomeColonna)
        If colonna Is Nothing OrElse TipoGiaAdeguato(colonna, TipoColonna) Then Exit Sub
        EseguiComando("ALTER TABLE " & Nome(NomeTabella) & " ALTER COLUMN " & Nome(NomeColonna) & " " & TipoColonna)
    End Sub

    Public Sub EliminaTabella(ByVal NomeTabella As String)
        If verificaEsistTabellaInDB(NomeTabella) = 0 Then Exit Sub
        EseguiComando("DROP TABLE " & Nome(NomeTabella))
    End Sub

    Public Sub EliminaColonnaInDB(ByVal NomeTabella As String, ByVal NomeColonna As String)
        If verificaEsistColonnaInDB(NomeTabella, NomeColonna) = 0 Then Exit Sub
        EseguiComando("ALTER TABLE " & Nome(NomeTabella) & " DROP COLUMN " & Nome(NomeColonna))
    End Sub

    ''' <summary>
    ''' True quando il database indicato deve essere aggiornato (FormAggiornamenti): la versione
    ''' registrata in TAB_PARAMETRI.NumVersione manca o è precedente alla versione del programma.
    ''' False se il database è già alla versione corrente o non si può leggere TAB_PARAMETRI.
    ''' </summary>
    Public Function AvviaAggiornamentoTabelle(ByVal connString As String) As Boolean
        Dim versioneDB As String
        Try
            Using cn As New SqlConnection(connString)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumVersione'", cn)
                If Convert.ToInt32(cmd.ExecuteScalar()) = 0 Then
                    ' Senza la colonna della versione il database non è mai stato aggiornato.
                    cmd.CommandText = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'TAB_PARAMETRI'"
                    Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
                End If
                cmd.CommandText = "SELECT NumVersione FROM TAB_PARAMETRI"
                versioneDB = Mod_SqlDataHelper.SafeText(cmd.ExecuteScalar()).Trim()
            End Using
        Catch ex As Exception
            Debug.WriteLine("AvviaAggiornamentoTabelle: " & ex.Message)
            Return False
        End Try

        Dim versioneProgramma As String = Application.ProductVersion.Trim()
        If VerificaLunghezzaNulla.Len2(versioneDB) = 0 Then Return True
        Dim numDB, numProgramma As Double
        If NumeroVersione(versioneDB, numDB) AndAlso NumeroVersione(versioneProgramma, numProgramma) Then
            Return numDB < numProgramma
        End If
        Return Not String.Equals(versioneDB, versioneProgramma, StringComparison.OrdinalIgnoreCase)
    End Function

    ' *************************************************************
    '        S U P P O R T O
    ' *************************************************************

    Private Function NumeroVersione(ByVal testo As String, ByRef numero As Double) As Boolean
        Return Double.TryParse(testo, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, numero) OrElse
               Double.TryParse(testo, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, numero)
    End Function

    ' Nome di tabella o colonna tra parentesi quadre.
    Private Function Nome(ByVal identificatore As String) As String
        Return "[" & identificatore.Replace("]", "]]") & "]"
    End Function

    ' Costante di testo SQL.
    Private Function Testo(ByVal valore As String) As String
        Return "'" & valore.Replace("'", "''") & "'"
    End Function

    ' Riga di INFORMATION_SCHEMA.COLUMNS della colonna, o Nothing se la colonna non esiste.
    Private Function DatiColonna(ByVal NomeTabella As String, ByVal NomeColonna As String) As DataRow
        Dim sql As String = "SELECT DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION, NUMERIC_SCALE FROM INFORMATION_SCHEMA.COLUMNS " &
                            "WHERE TABLE_NAME = " & Testo(NomeTabella) & " AND COLUMN_NAME = " & Testo(NomeColonna)
        Try
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(sql, DB_connessione.strConnServer())
                da.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)
        Catch ex As Exception
            Debug.WriteLine("Mod_AggiornamentiTabella: " & ex.Message & " - " & sql)
            Return Nothing
        End Try
    End Function

    Private Function ContaRighe(ByVal sql As String) As Integer
        Try
            Using cn As New SqlConnection(DB_connessione.strConnServer())
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    Return Convert.ToInt32(cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            Debug.WriteLine("Mod_AggiornamentiTabella: " & ex.Message & " - " & sql)
            Return 0
        End Try
    End Function

    Private Sub EseguiComando(ByVal sql As String)
        Try
            Using cn As New SqlConnection(DB_connessione.strConnServer())
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    cmd.CommandTimeout = 120
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Debug.WriteLine("Mod_AggiornamentiTabella: " & ex.Message & " - " & sql)
        End Try
    End Sub

    ' True se la colonna ha già il tipo richiesto con dimensione (o precisione e scala) uguale o
    ' maggiore. "nvarchar(MAX)" corrisponde a CHARACTER_MAXIMUM_LENGTH = -1.
    Private Function TipoGiaAdeguato(ByVal colonna As DataRow, ByVal TipoColonna As String) As Boolean
        Dim m As Match = Regex.Match(TipoColonna, "^\s*\[?(\w+)\]?\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?")
        If Not m.Success OrElse Not String.Equals(m.Groups(1).Value, Convert.ToString(colonna("DATA_TYPE")), StringComparison.OrdinalIgnoreCase) Then Return False
        If Not m.Groups(2).Success Then Return True
        Dim richiesta As String = m.Groups(2).Value
        If Not IsDBNull(colonna("CHARACTER_MAXIMUM_LENGTH")) Then
            Dim attuale As Long = Convert.ToInt64(colonna("CHARACTER_MAXIMUM_LENGTH"))
            If attuale = -1 Then Return True
            Return Not richiesta.Equals("MAX", StringComparison.OrdinalIgnoreCase) AndAlso attuale >= CLng(richiesta)
        End If
        If IsDBNull(colonna("NUMERIC_PRECISION")) OrElse Not IsNumeric(richiesta) Then Return False
        Dim scala As Integer = If(m.Groups(3).Success, CInt(m.Groups(3).Value), 0)
        Return Convert.ToInt32(colonna("NUMERIC_PRECISION")) >= CInt(richiesta) AndAlso
               Mod_SqlDataHelper.DbInteger(colonna("NUMERIC_SCALE")) >= scala
    End Function

End Module
