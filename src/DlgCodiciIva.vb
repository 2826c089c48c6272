''' <summary>
''' Codici IVA (TabellaCodiciIva): codice, aliquota, descrizione, natura della fattura elettronica
''' (le codifiche 'N' di TabCodificaFattPA) e il codice predefinito, che resta uno solo.
''' Restituisce IDCodiceIva in intElementoSel. Un codice usato negli archivi non si elimina
''' (SQL_ConsentiEliminCodiciIva).
''' </summary>
Public Class DlgCodiciIva

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabellaCodiciIva", "IDCodiceIva", "Descrizione")
        CampoPredefinito = "predefinita"
        AggiungiCampo("CodiceIva", "Codice", txtCodiceIva)
        AggiungiCampo("AliquotaIva", "Aliquota %", txtAliquotaIva)
        AggiungiCampo("Natura", "Natura", cmbNatura)
        AggiungiCampo("predefinita", "Predefinita", chkPredefinita)
        For Each r As DataRow In PrimaTabella(cl._DataSet("SELECT DISTINCT Codifica FROM TabCodificaFattPA WHERE TipoCodifica = 'N' ORDER BY Codifica", "TabCodificaFattPA")).Rows
            cmbNatura.Items.Add(SafeText(r("Codifica")).Trim)
        Next
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabellaCodiciIva(Nothing))
    End Function

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return SQL_ConsentiEliminCodiciIva(intID)
    End Function

End Class
