''' <summary>
''' Aspetto esteriore dei beni trasportati (TabAspettoBeni), scelto nei documenti di trasporto;
''' restituisce IDAspettoBeni in intElementoSel.
''' </summary>
Public Class DlgAspettoBeni

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabAspettoBeni", "IDAspettoBeni", "AspettoBeni")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabAspettoBeni(Nothing))
    End Function

End Class
