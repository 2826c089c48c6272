''' <summary>
''' Voce della colonna "Prezzo base" dei listini in Form_Impostazioni: ID del listino (0 = listino
''' costruttore, 100 = prezzo di acquisto, altrimenti TabListiniDescrizione.IDListino) e
''' descrizione mostrata nella combo.
''' </summary>
Public Class CL_Listini

    Public Property ID As String
    Public Property Descrizione As String

    Public Sub New(ByVal ID As String, ByVal Descrizione As String)
        Me.ID = ID
        Me.Descrizione = Descrizione
    End Sub

End Class
