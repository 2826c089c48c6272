' Stand-in del servizio ordini web (WsOrderCloud). Tiene gli ordini, le righe, gli allegati, i menu, le categorie,
' gli utenti e gli articoli pubblicati nel proprio archivio (database OrderCloud) ed esegue su di esso le query e i
' comandi che il programma invia; InsertArticoli / UpdateArticoli scrivono gli articoli pubblicati.
Public Class ServizioOrdiniCloud
    Implements IServizio

    Private ReadOnly _db As Archivio

    ' Tabelle dell'archivio ordini: colonne lette o scritte dal programma (finestra OrdiniWeb).
    Private Shared ReadOnly Tabelle As String(,) = {
        {"Ordini", "IDOrdine:id;NumOrdine:str;CodCliente:str;DataOrdine:date;TotOrdine:dec;NumAllegati:int;Note:str;bitComanda:bool;bitUrgente:bool;bitOriginali:bool;bitNonUrgente:bool;bitPreventivo:bool;bitDiConcorrenza:bool;marca:str;modello:str;targa:str;telaio:str;Importato:bool"},
        {"OrdiniDettagli", "IDRiga:id;IDOrdine:int;IDArticoloLocale:int;CodArt:str;Descrizione:str;UM:str;Quantità:dec;AliquotaIva:dec;IDListinoLocale:int;PrzUnitario:dec;Sconto:dec;TotImponibile:dec;TotImposta:dec"},
        {"TabAllegati", "IDAllegato:id;IDOrdine:int;NumOrdine:str;CodCliente:str;NomeAllegato:str;PathFileAllegato:str"},
        {"MenuPrincipale", "idMenu:id;idname:str;name:str;indice:int"},
        {"Categorie", "idCategWeb:id;nomeCateg:str;idMenuPadre:str;indice:int;IDCategLocale:int"},
        {"UtentiReg", "Id:id;UserName:str;Password:str;Admin:bool;CodUtente:str;Nominativo:str"},
        {"ARTICOLI", "IDArticolo:int;IDcategorie:int;CodiceArticolo:str;Descrizione:str;UM:str;Prezzo:dec;PrezzoIvato:dec;Sconto:dec;Immagine:str;QtàDisponibile:dec;AliquotaIva:dec;FormuleSconto:str;IDListino:int;TempConsegnaOrdWeb:str"}}

    ' Parametri di InsertArticoli nell'ordine del servizio, con la colonna di ARTICOLI che ricevono.
    Private Shared ReadOnly ColonneArticolo As String() = {"IDcategorie", "IDArticolo", "CodiceArticolo", "Descrizione", "UM", "Prezzo", "PrezzoIvato", "Sconto", "Immagine", "QtàDisponibile", "AliquotaIva", "FormuleSconto", "IDListino", "TempConsegnaOrdWeb"}

    Public Sub New(db As Archivio)
        _db = db
    End Sub

    Public Sub Prepara() Implements IServizio.Prepara
        Try
            _db.CreaDatabase()
            For i = 0 To Tabelle.GetLength(0) - 1
                If _db.EsisteTabella(Tabelle(i, 0)) Then Continue For
                Dim colonne = Tabelle(i, 1).Split(";"c).Select(Function(c) _db.Quota(c.Split(":"c)(0)) & " " & _db.TipoColonna(c.Split(":"c)(1)))
                _db.Comando("CREATE TABLE " & _db.Quota(Tabelle(i, 0)) & " (" & String.Join(", ", colonne) & ")")
            Next
        Catch ex As Exception
            Console.WriteLine("Ordini web: archivio non pronto (" & ex.Message & ")")
        End Try
    End Sub

    Public Function Esegui(operazione As String, parametri As List(Of KeyValuePair(Of String, String))) As Object Implements IServizio.Esegui
        Dim sql As String = If(parametri.Count > 0, parametri(0).Value, Nothing)
        Select Case operazione
            Case "_Dataset"
                Return _db.LeggiDataSet(sql, parametri(1).Value)
            Case "_sqlCommand"
                _db.Comando(sql)
                Return Nothing
            Case "_scalar_dec"
                Return CDec(If(_db.Scalare(sql), 0D))
            Case "_scalar_int"
                Return CInt(If(_db.Scalare(sql), 0))
            Case "InsertArticoli"
                Dim nomi As New List(Of String), valori As New List(Of Data.Common.DbParameter)
                For i = 0 To ColonneArticolo.Length - 1
                    nomi.Add(_db.Quota(ColonneArticolo(i)))
                    valori.Add(_db.Parametro("p" & i, ValoreArticolo(ColonneArticolo(i), parametri(i).Value)))
                Next
                _db.Comando("INSERT INTO " & _db.Quota("ARTICOLI") & " (" & String.Join(", ", nomi) & ") VALUES (" &
                            String.Join(", ", valori.Select(Function(p) p.ParameterName)) & ")", valori)
                Return Nothing
            Case "UpdateArticoli"
                ' Stessi parametri senza IDArticolo; l'articolo è trovato per codice.
                Dim colonne = ColonneArticolo.Where(Function(c) c <> "IDArticolo").ToArray()
                Dim assegna As New List(Of String), valori As New List(Of Data.Common.DbParameter)
                For i = 0 To colonne.Length - 1
                    If colonne(i) <> "CodiceArticolo" Then assegna.Add(_db.Quota(colonne(i)) & " = @p" & i)
                    valori.Add(_db.Parametro("p" & i, ValoreArticolo(colonne(i), parametri(i).Value)))
                Next
                _db.Comando("UPDATE " & _db.Quota("ARTICOLI") & " SET " & String.Join(", ", assegna) & " WHERE " & _db.Quota("CodiceArticolo") & " = @p" &
                            Array.IndexOf(colonne, "CodiceArticolo"), valori)
                Return Nothing
            Case Else
                Throw New InvalidOperationException("Operazione non gestita dal servizio ordini web: " & operazione)
        End Select
    End Function

    Private Shared Function ValoreArticolo(colonna As String, testo As String) As Object
        Select Case colonna
            Case "IDcategorie", "IDArticolo", "IDListino" : Return Valore.Converti("I", testo)
            Case "Prezzo", "PrezzoIvato", "Sconto", "QtàDisponibile", "AliquotaIva" : Return Valore.Converti("D", testo)
            Case Else : Return testo
        End Select
    End Function

End Class

''' <summary>Conversione dei testi XML dei parametri SOAP nei tipi dichiarati dal servizio.</summary>
Public Module Valore
    Public Function Converti(tipo As String, testo As String) As Object
        If testo Is Nothing Then Return Nothing
        Select Case tipo
            Case "I" : Return Xml.XmlConvert.ToInt32(testo)
            Case "D" : Return Xml.XmlConvert.ToDecimal(testo)
            Case "F" : Return Xml.XmlConvert.ToDouble(testo)
            Case "B" : Return Xml.XmlConvert.ToBoolean(testo)
            Case "T" : Return Xml.XmlConvert.ToDateTime(testo, Xml.XmlDateTimeSerializationMode.Unspecified)
            Case Else : Return testo
        End Select
    End Function
End Module
