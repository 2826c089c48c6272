''' <summary>
''' Mezzi di spedizione (TabeAmezzo); restituisce IDAmezzo in intElementoSel.
''' </summary>
Public Class DlgSpedizioneAMezzo

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabeAmezzo", "IDAmezzo", "Descrizione")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabAMezzo(Nothing))
    End Function

End Class
