''' <summary>
''' Tipi di scadenza dei veicoli (TabVeicoli_TipoScadenze); restituisce ID in intElementoSel.
''' </summary>
Public Class DlgTipoScadenzeVeicoli

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabVeicoli_TipoScadenze", "ID", "TipoScadenza")
    End Sub

End Class
