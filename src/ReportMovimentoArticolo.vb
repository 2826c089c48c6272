''' <summary>Una riga della stampa dei movimenti di un articolo.</summary>
Public Class ReportMovimentoArticolo
    ''' <summary>
    ''' Data stays Nothing when the table has no DataOperazione column or the value is DBNull;
    ''' otherwise CreaListaDaDataTable keeps only the date part, without the time.
    ''' </summary>
    Public Property Data As Date?
    Public Property Movimento As String
    Public Property Causale As String
    Public Property Nominativo As String
    Public Property Magazzino As String
    Public Property Lotto As String
    Public Property Caricato As Decimal
    Public Property Scaricato As Decimal
    Public Property Prezzo As Decimal
    Public Property Importo As Decimal
End Class

''' <summary>Righe della stampa dei movimenti dai record di MovimentazioneArticoli.</summary>
Public Module ReportMovimentiArticoloHelper

    ''' <summary>
    ''' Makes one item per row that is not marked deleted, in the table's row order. A Nothing table
    ''' gives an empty list, never Nothing. A column the table lacks is read as Nothing, so the same
    ''' method serves tables with different column sets without throwing.
    ''' </summary>
    Public Function CreaListaDaDataTable(ByVal dt As DataTable) As List(Of ReportMovimentoArticolo)
        Dim lista As New List(Of ReportMovimentoArticolo)
        If dt Is Nothing Then Return lista
        For Each r As DataRow In dt.Rows
            ' Reading a field of a deleted DataRow throws, so such rows are skipped before any
            ' value is read.
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim mov As New ReportMovimentoArticolo With {
                .Movimento = Valore(r, "TipoMovimento"),
                .Causale = Valore(r, "Causale"),
                .Nominativo = Valore(r, "RagSociale_DescNominativo"),
                .Magazzino = Valore(r, "Magazzino"),
                .Lotto = Valore(r, "SerialeLotto"),
                .Caricato = DbDecimal(ValoreOggetto(r, "Caricato")),
                .Scaricato = DbDecimal(ValoreOggetto(r, "Scaricato")),
                .Prezzo = DbDecimal(ValoreOggetto(r, "PrezzoUnitario")),
                .Importo = DbDecimal(ValoreOggetto(r, "ImportoTotale"))}
            Dim d As Object = ValoreOggetto(r, "DataOperazione")
            If d IsNot Nothing AndAlso d IsNot DBNull.Value Then mov.Data = CDate(d).Date
            lista.Add(mov)
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Returns Nothing instead of failing when the column is absent; Valore and the amount fields
    ''' build on this.
    ''' </summary>
    Private Function ValoreOggetto(ByVal r As DataRow, ByVal strColonna As String) As Object
        If r.Table.Columns.Contains(strColonna) Then Return r(strColonna)
        Return Nothing
    End Function

    Private Function Valore(ByVal r As DataRow, ByVal strColonna As String) As String
        Return Trim(SafeText(ValoreOggetto(r, strColonna)))
    End Function

End Module
