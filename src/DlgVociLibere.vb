''' <summary>
''' Voci dei tre campi liberi dei documenti (TabVociLibere): _TipoVoce (1, 2 o 3) sceglie l'elenco
''' e il Tipo delle voci nuove. Restituisce l'id della voce in intElementoSel.
''' </summary>
Public Class DlgVociLibere

    Private intTipoVoce As Integer

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabVociLibere", "id", "Descrizione")
        _TipoVoce = 0
    End Sub

    ''' <summary>Campo libero (1, 2 o 3) servito dalla finestra; va impostato prima di ShowDialog.</summary>
    Public Property _TipoVoce As Integer
        Get
            Return intTipoVoce
        End Get
        Set(value As Integer)
            intTipoVoce = value
            Filtro = "Tipo = '" & value & "'"
            ValoriFissi("Tipo") = value
        End Set
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabVociLibere(Nothing, intTipoVoce))
    End Function

End Class
