''' <summary>
''' Categorie degli articoli (CATEGORIE); restituisce IDcategorie in intElementoSel. Una categoria
''' usata da articoli o pulsanti del banco non si elimina (SQL_ConsentiEliminCategorie).
''' </summary>
Public Class DlgCategoriaArticoli

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("CATEGORIE", "IDcategorie", "categoria")
        ValoriFissi("IDAzienda") = intIDAziendaCorrente
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabCATEGORIE(Nothing))
    End Function

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return SQL_ConsentiEliminCategorie(intID)
    End Function

End Class
