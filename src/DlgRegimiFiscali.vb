''' <summary>
''' Elenco da cui scegliere una codifica ufficiale della fattura elettronica (TabCodificaFattPA:
''' tipi documento, modalità e tipi di pagamento, casse previdenziali...). Il chiamante sceglie le
''' codifiche con clFatt.DSTabCodificaFattPA prima di aprirla; le codifiche sono quelle del
''' formato FatturaPA, quindi qui non si modificano. Restituisce IDCodifica in intElementoSel.
''' </summary>
Public Class DlgRegimiFiscali

    ''' <summary>Dati della fattura elettronica; DS_TabCodificaFattPA contiene le codifiche da elencare.</summary>
    Public clFatt As New NM_FattPA.ClDatiDocumento

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabCodificaFattPA", "IDCodifica", "Descrizione")
        AggiungiCampo("Codifica", "Codice", txtCodifica)
        SoloScelta()
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(clFatt.DS_TabCodificaFattPA)
    End Function

End Class
