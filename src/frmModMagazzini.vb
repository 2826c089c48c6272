''' <summary>
''' Sceglie il magazzino di una riga tra quelli dell'azienda; la scelta va a ModificaMagazzinoInDg
''' del form chiamante, che ricalcola la giacenza della riga.
''' </summary>
Public Class frmModMagazzini

    ''' <summary>La griglia dei magazzini (la vendita touch ne alza le righe).</summary>
    Public ReadOnly Property dgMagazzini As DataGridView
        Get
            Return dgElenco
        End Get
    End Property

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDMagazzino As Integer, ByVal numRiga As Integer)
        InizializzaScelta(frm, intIDMagazzino, numRiga)
    End Sub

    Protected Overrides ReadOnly Property ColonnaID As String
        Get
            Return "IDMagazzino"
        End Get
    End Property

    Protected Overrides ReadOnly Property ColonnaDescrizione As String
        Get
            Return "Magazzino"
        End Get
    End Property

    Protected Overrides Function CaricaElenco() As DataTable
        Return cl._DataSet("SELECT IDMagazzino, Magazzino FROM TabMagazzini WHERE IDAzienda = '" & intIDAziendaCorrente & "' OR IDAzienda IS NULL ORDER BY Magazzino", "TabMagazzini").Tables(0)
    End Function

    Protected Overrides Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
        FormChiamante.ModificaMagazzinoInDg(intID, strDescrizione, numRigaChiamante)
    End Sub

End Class
