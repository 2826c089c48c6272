''' <summary>
''' Spese aggiuntive dei documenti (SpeseDocumento): descrizione, importo e aliquota IVA.
''' Restituisce IDSpesaDoc in intElementoSel; il documento ne legge descrizione, aliquota e prezzo.
''' </summary>
Public Class DlgSpese

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("SpeseDocumento", "IDSpesaDoc", "Descrizione")
        AggiungiCampo("Prezzo", "Importo", txtPrezzo)
        AggiungiCampo("AliquotaIVA", "Aliquota IVA %", cmbAliquotaIVA)
        For Each r As DataRow In PrimaTabella(SQL_DSTabellaCodiciIva(Nothing)).Rows
            Dim strAliquota As String = DbDecimal(r("AliquotaIva")).ToString("0.##")
            If Not cmbAliquotaIVA.Items.Contains(strAliquota) Then cmbAliquotaIVA.Items.Add(strAliquota)
        Next
    End Sub

    ''' <summary>
    ''' Carica l'elenco; le spese sono le stesse per ogni tipo di documento e tipologia di conto.
    ''' </summary>
    Public Sub Visualizza(ByVal intIDTipoDoc As Integer, ByVal strTipologiaConto As String)
        VisTutto()
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabSpeseDocumento(Nothing))
    End Function

End Class
