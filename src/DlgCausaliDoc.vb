''' <summary>
''' Causali dei documenti: le righe di TabCodificaFattPA del tipo _TipoCodifica (per esempio
''' "CAUSALEDOC"), con codice e descrizione. Restituisce IDCodifica in intElementoSel.
''' </summary>
Public Class DlgCausaliDoc

    Private strTipoCodifica As String

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabCodificaFattPA", "IDCodifica", "Descrizione")
        AggiungiCampo("Codifica", "Codice", txtCodifica)
    End Sub

    ''' <summary>TipoCodifica delle voci elencate e di quelle nuove; va impostato prima di ShowDialog.</summary>
    Public Property _TipoCodifica As String
        Get
            Return strTipoCodifica
        End Get
        Set(value As String)
            strTipoCodifica = value
            Filtro = "TipoCodifica = '" & Apici(value) & "'"
            ValoriFissi("TipoCodifica") = value
        End Set
    End Property

End Class
