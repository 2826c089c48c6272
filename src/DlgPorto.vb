''' <summary>
''' Condizioni di porto (TAbePorto); restituisce IDPorto in intElementoSel.
''' </summary>
Public Class DlgPorto

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TAbePorto", "IDPorto", "Descrizione")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTAbePorto(Nothing))
    End Function

End Class
