''' <summary>
''' Magazzini (TabMagazzini); i nuovi appartengono all'azienda corrente. Restituisce IDMagazzino
''' in intElementoSel.
''' </summary>
Public Class ElencoMagazzini

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabMagazzini", "IDMagazzino", "Magazzino", Nothing, "IDMagazzino")
        ValoriFissi("IDAzienda") = intIDAziendaCorrente
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabMagazzini(Nothing))
    End Function

End Class
