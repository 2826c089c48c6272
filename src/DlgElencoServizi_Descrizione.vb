''' <summary>
''' Descrizioni dei servizi offerti (TabServiziOfferti_Descrizione), accanto ai codici tariffa di
''' DlgElencoServizi_CodTariffa; restituisce IDDescrizione in intElementoSel.
''' </summary>
Public Class DlgElencoServizi_Descrizione

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabServiziOfferti_Descrizione", "IDDescrizione", "DescrizioneServizio")
    End Sub

End Class
