''' <summary>
''' Numerazioni secondarie dei documenti (TabNumerazioneSec): descrizione e tipo di numerazione.
''' Restituisce IDNumSec in intElementoSel. IMpostaNumePerFattPA limita l'elenco alle numerazioni
''' usabili per la fattura elettronica (dsNumerazPerFattPA).
''' </summary>
Public Class dlsNumFatture

    Private bitPerFattPA As Boolean

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabNumerazioneSec", "IDNumSec", "Descrizione")
        AggiungiCampo("TipoNumerazione", "Tipo numerazione", txtTipoNumerazione)
    End Sub

    ''' <summary>Elenca solo le numerazioni diverse da quelle predefinite di fatture e note di credito.</summary>
    Public Sub IMpostaNumePerFattPA()
        bitPerFattPA = True
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        If bitPerFattPA Then Return PrimaTabella(dsNumerazPerFattPA(Nothing))
        Return PrimaTabella(DS_TabNum(Nothing))
    End Function

End Class
