''' <summary>
''' Banche di un nominativo, o dell'azienda con IDAnagrafica 0 (TabBanche): nome, coordinate
''' bancarie, conto contabile della banca (Tab_TipoConto, letto da IDContoPerModalitàPag) e la
''' banca predefinita, che resta una sola per nominativo. Restituisce IDBanca in intElementoSel.
''' </summary>
Public Class DlgBanche

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabBanche", "IDBanca", "NomeBanca")
        CampoPredefinito = "Predefinito"
        cmbConto.DataSource = PrimaTabella(DS_Tab_TipoConto(Nothing, Nothing))
        cmbConto.DisplayMember = "Descrizione"
        cmbConto.ValueMember = "IDTipoConto"
        AggiungiCampo("IBAN", "IBAN", txtIBAN)
        AggiungiCampo("ABI", "ABI", txtABI, False)
        AggiungiCampo("CAB", "CAB", txtCAB, False)
        AggiungiCampo("CCNum", "C/C N°", txtCCNum, False)
        AggiungiCampo("CIN", "CIN", txtCIN, False)
        AggiungiCampo("BIC", "BIC", txtBIC, False)
        AggiungiCampo("CodiceSIA", "Codice SIA", txtCodiceSIA, False)
        AggiungiCampo("HomeBanking", "Home banking", txtHomeBanking, False)
        AggiungiCampo("IDConto", "Conto contabile", cmbConto, False)
        AggiungiCampo("Predefinito", "Predefinita", chkPredefinito)
        FiltraBanche(Nothing, 0)
    End Sub

    ''' <summary>
    ''' La finestra elenca (all'apertura) e registra le banche del nominativo intIDAnagrafica
    ''' (0 = l'azienda).
    ''' </summary>
    Public Sub FiltraBanche(ByVal frm As Form, ByVal intIDAnagrafica As Integer)
        Filtro = "IDAnagrafica = '" & intIDAnagrafica & "'"
        ValoriFissi("IDAnagrafica") = intIDAnagrafica
        ValoriFissi("IDAzienda") = intIDAziendaCorrente
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabBanche("WHERE " & Filtro, "ORDER BY NomeBanca"))
    End Function

End Class
