''' <summary>
''' Centri di costo: le righe di TabRifCodici con Oggetto 'CentriCosto' (codice e descrizione).
''' Restituisce l'ID della riga in intElementoSel.
''' </summary>
Public Class DlgCentriDiCosto

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabRifCodici", "ID", "Descrizione", "Oggetto = 'CentriCosto'")
        ValoriFissi("Oggetto") = "CentriCosto"
        AggiungiCampo("Codice", "Codice", txtCodice)
    End Sub

End Class
