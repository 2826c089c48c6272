''' <summary>
''' Sceglie il centro di costo di una riga tra quelli di TabRifCodici (Oggetto 'CentriCosto'), come
''' le combo dei centri di costo; la scelta va a ModificaCentriCostoInDg del form chiamante.
''' </summary>
Public Class frmModCntCosto

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDCentroCosto As Integer, ByVal numRiga As Integer)
        InizializzaScelta(frm, intIDCentroCosto, numRiga)
    End Sub

    Protected Overrides Function CaricaElenco() As DataTable
        Return cl._DataSet("SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto' ORDER BY Descrizione", "TabRifCodici").Tables(0)
    End Function

    Protected Overrides Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
        FormChiamante.ModificaCentriCostoInDg(intID, strDescrizione, numRigaChiamante)
    End Sub

End Class
