''' <summary>
''' Operazioni sulla struttura delle tabelle del database dell'azienda corrente.
''' </summary>
Module mod_tabelle

    ''' <summary>
    ''' Rinomina la tabella strNomeTabella in strNuovoNome con sp_rename, solo se la tabella
    ''' esiste e il nuovo nome è libero; altrimenti non fa nulla.
    ''' </summary>
    Public Sub RenameTable(ByVal strNomeTabella As String, ByVal strNuovoNome As String)
        Dim nomeVecchio As String = Replace(strNomeTabella, "'", "''")
        Dim nomeNuovo As String = Replace(strNuovoNome, "'", "''")
        cl._sql_comando("IF OBJECT_ID(N'" & nomeVecchio & "', N'U') IS NOT NULL AND OBJECT_ID(N'" & nomeNuovo & "', N'U') IS NULL " &
                        "EXEC sp_rename N'" & nomeVecchio & "', N'" & nomeNuovo & "'")
    End Sub

End Module
