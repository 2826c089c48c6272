Imports System.Data.SqlClient


Module controllaQtà

    ''' <summary>
    ''' Private to this module, so only code inside it can use them.
    ''' </summary>
    Dim CodArt As String
    Dim strDescrizione As String


End Module
