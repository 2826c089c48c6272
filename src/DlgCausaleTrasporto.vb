''' <summary>
''' Causali del trasporto (TabCausaleTrasporto); restituisce IDCausale in intElementoSel.
''' </summary>
Public Class DlgCausaleTrasporto

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabCausaleTrasporto", "IDCausale", "CausaleTrasporto")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabCausaleTrasporto(Nothing))
    End Function

End Class
