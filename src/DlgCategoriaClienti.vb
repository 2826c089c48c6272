''' <summary>
''' Categorie dei clienti e fornitori (TabCategoriaCliente); restituisce IDcategoriaCliente in
''' intElementoSel. Una categoria usata in anagrafica o nei documenti non si elimina
''' (SQL_ConsentiEliminCategorieClienti).
''' </summary>
Public Class DlgCategoriaClienti

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabCategoriaCliente", "IDcategoriaCliente", "CategoriaCliente")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSCategoriaCliente(Nothing))
    End Function

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return SQL_ConsentiEliminCategorieClienti(intID)
    End Function

End Class
