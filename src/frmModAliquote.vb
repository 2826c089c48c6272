''' <summary>
''' Sceglie l'aliquota IVA di una riga; la scelta va a MOdificaAliquotaInDg(ID, descrizione, riga)
''' del form chiamante (documenti, DDT e fatture fornitore, schede intervento, impostazioni
''' listini, ordini da sottoscorta, vendita touch).
''' </summary>
Public Class frmModAliquote

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDCodIva As Integer, ByVal numRiga As Integer)
        InizializzaScelta(frm, intIDCodIva, numRiga)
    End Sub

    Protected Overrides ReadOnly Property ColonnaID As String
        Get
            Return "IDCodiceIva"
        End Get
    End Property

    Protected Overrides Function CaricaElenco() As DataTable
        Return cl._DataSet("SELECT IDCodiceIva, Descrizione, AliquotaIva, Natura FROM TabellaCodiciIva ORDER BY AliquotaIva DESC, Descrizione", "TabellaCodiciIva").Tables(0)
    End Function

    Protected Overrides Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
        FormChiamante.MOdificaAliquotaInDg(intID, strDescrizione, numRigaChiamante)
    End Sub

End Class
