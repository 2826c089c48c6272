''' <summary>
''' Unità di misura (TabellaUnitaMisura, nel database principale AMDatabase come la legge
''' SQL_DSTabellaUnitaMisura): sigla (UM) e descrizione. Restituisce IDUnitaMisura in
''' intElementoSel.
''' </summary>
Public Class DlgUnitàMisura

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabellaUnitaMisura", "IDUnitaMisura", "Descrizione")
        StringaConnessione = _connectStringAMDatabase()
        AggiungiCampo("UM", "U.M.", txtUM)
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabellaUnitaMisura(Nothing))
    End Function

End Class
