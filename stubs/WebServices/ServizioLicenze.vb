' Stand-in del servizio licenze (WebActiManager). Rifiuta sempre: non conosce nessuna licenza, nessun cliente,
' nessun servizio acquistato, nessuna credenziale. Le query sulle tabelle licenze danno 0 / testo vuoto / tabella
' vuota, i comandi non registrano nulla: il programma resta sui suoi percorsi demo, offline o "servizio non attivo".
' Il proprio archivio (database WebActiManager) tiene solo il catalogo dei programmi (TabSoftware) che "Cerca
' aggiornamenti" legge: la riga di ObveVik, alla partenza alla versione del progetto compilato (<Version>).
Public Class ServizioLicenze
    Implements IServizio

    Private ReadOnly _db As Archivio
    Private ReadOnly _progetto As String

    Public Sub New(db As Archivio, progetto As String)
        _db = db
        _progetto = progetto
    End Sub

    Public Sub Prepara() Implements IServizio.Prepara
        Try
            _db.CreaDatabase()
            If Not _db.EsisteTabella("TabSoftware") Then
                _db.Comando("CREATE TABLE TabSoftware (" & String.Join(", ", {"Nome", "NumVersione", "Note", "pathUpdateMdf", "FileUpdateMDF", "pathFileHtmlUpdate", "MsgCliente", "MsgLicenzaAnnullata"}.Select(Function(c) c & " NVARCHAR(255) NULL")) & ")")
            End If
            Dim versione As String = Xml.Linq.XDocument.Load(_progetto).Descendants("Version").First().Value
            _db.Comando("DELETE FROM TabSoftware WHERE Nome = 'ObveVik'")
            _db.Comando("INSERT INTO TabSoftware VALUES ('ObveVik', @versione, '', '', '', '', '', '')", New List(Of Data.Common.DbParameter) From {_db.Parametro("versione", versione)})
        Catch ex As Exception
            Console.WriteLine("Licenze: catalogo dei programmi non pronto (" & ex.Message & ")")
        End Try
    End Sub

    Public Function Esegui(operazione As String, parametri As List(Of KeyValuePair(Of String, String))) As Object Implements IServizio.Esegui
        Select Case operazione
            Case "SqlScalar_int", "SqlScalar_dec", "_ScalarInt", "ContaLicenzeRegistrate", "UltimoIDRegistrato"
                Return 0
            Case "SqlScalar_str", "_Generic1", "_Generic2_", "InfoServizioWeb"
                Return If(operazione = "InfoServizioWeb", "WebActiManager (servizio locale): nessuna licenza registrata", "")
            Case "SoftwareAttivato_ds", "_DataSet", "RegistrazioniDataSet"
                If operazione = "SoftwareAttivato_ds" AndAlso If(parametri(0).Value, "").Contains("`TabSoftware`") Then Return _db.LeggiDataSet(parametri(0).Value, parametri(1).Value)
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
