' Stand-in del servizio licenze (WebActiManager). Rifiuta sempre: non conosce nessuna licenza, nessun cliente,
' nessun servizio acquistato, nessuna credenziale. Le query sulle tabelle licenze danno 0 / testo vuoto / tabella
' vuota, i comandi non registrano nulla: il programma resta sui suoi percorsi demo, offline o "servizio non attivo".
Public Class ServizioLicenze
    Implements IServizio

    Public Sub Prepara() Implements IServizio.Prepara
    End Sub

    Public Function Esegui(operazione As String, parametri As List(Of KeyValuePair(Of String, String))) As Object Implements IServizio.Esegui
        Select Case operazione
            Case "SqlScalar_int", "SqlScalar_dec", "_ScalarInt", "ContaLicenzeRegistrate", "UltimoIDRegistrato"
                Return 0
            Case "SqlScalar_str", "_Generic1", "_Generic2_", "InfoServizioWeb"
                Return If(operazione = "InfoServizioWeb", "WebActiManager (servizio locale): nessuna licenza registrata", "")
            Case "SoftwareAttivato_ds", "_DataSet", "RegistrazioniDataSet"
                Dim ds As New DataSet("NewDataSet")
                ds.Tables.Add(New DataTable(If(parametri.Count > 1 AndAlso parametri(1).Value <> "", parametri(1).Value, "Table")))
                Return ds
            Case "SoftwareAttivato_ComandoSQL"
                Return Nothing
            Case "InviaRichiestaRinnovoServizi"
                Return False ' richiesta di rinnovo non registrata
            Case "_dteDataSistema"
                Return Date.Now
            Case Else
                Throw New InvalidOperationException("Operazione non disponibile: licenza non riconosciuta.")
        End Select
    End Function

End Class
