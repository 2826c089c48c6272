''' <summary>
''' Sceglie il fornitore di riferimento di una riga articolo. In testa all'elenco ci sono i
''' fornitori che hanno già fornito l'articolo (righe di documenti d'acquisto), poi gli altri; la
''' riga "Nessun fornitore" toglie il riferimento. La scelta va a ModificaFornitoreRifInDg.
''' </summary>
Public Class frmModFornRif

    Dim intIDArticolo As Integer

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDArt As Integer, ByVal numRiga As Integer)
        intIDArticolo = intIDArt
        InizializzaScelta(frm, 0, numRiga)
    End Sub

    Protected Overrides ReadOnly Property ColonnaID As String
        Get
            Return "IDAnagrafica"
        End Get
    End Property

    Protected Overrides ReadOnly Property ColonnaDescrizione As String
        Get
            Return "Fornitore"
        End Get
    End Property

    Protected Overrides Function CaricaElenco() As DataTable
        Dim strSQL As String = "SELECT IDAnagrafica, DescrizioneNominativo AS Fornitore, Città, " &
            "(SELECT COUNT(*) FROM TabDocumenti_Dettaglio d INNER JOIN TabDocumenti t ON d.IDDocumento = t.IDDocumento " &
            " WHERE t.IDAnagrafica = ANAGRAFICA.IDAnagrafica AND d.IDarticolo = " & intIDArticolo & " AND t.TipoDocumento IN (3, 4, 10, 11)) AS Forniture " &
            "FROM ANAGRAFICA WHERE (bitFornitore = 'True' OR TipoContatto = 2) AND (bitDisabilita IS NULL OR bitDisabilita = 'False') " &
            "ORDER BY Forniture DESC, DescrizioneNominativo"
        Dim dt As DataTable = cl._DataSet(strSQL, "ANAGRAFICA").Tables(0)
        Dim nessuno As DataRow = dt.NewRow
        nessuno("IDAnagrafica") = 0
        nessuno("Fornitore") = "Nessun fornitore"
        nessuno("Forniture") = 0
        dt.Rows.InsertAt(nessuno, 0)
        Return dt
    End Function

    Protected Overrides Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
        FormChiamante.ModificaFornitoreRifInDg(intID, strDescrizione, numRigaChiamante)
    End Sub

End Class
