''' <summary>
''' Tipi di destinazione della merce (DestinazioneTipo); restituisce IDTipoDestinazione in
''' intElementoSel.
''' </summary>
Public Class Form_TipoDestinazione

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("DestinazioneTipo", "IDTipoDestinazione", "TipoDestinazione")
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSDestinazioneTipo(Nothing))
    End Function

End Class
