''' <summary>
''' Stati e codici ISO (Tab_CodiciISOStati): denominazione, codice ISO a due e tre lettere e nome
''' inglese. Restituisce IDStato in intElementoSel; il chiamante ne legge Descrizione e CodISO.
''' </summary>
Public Class DlgCodiciStati

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("Tab_CodiciISOStati", "IDStato", "Descrizione")
        AggiungiCampo("CodISO", "Codice ISO", txtCodISO)
        AggiungiCampo("CodiceISO3166alpha3", "ISO alpha-3", txtISOalpha3)
        AggiungiCampo("DescrizioneEN", "Nome inglese", txtDescrizioneEN)
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DS_Tab_CodiciISOStati(Nothing, "Descrizione"))
    End Function

End Class
