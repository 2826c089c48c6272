''' <summary>
''' Letture della tabella delle modalità di pagamento (TabModalitaPagamento: IDModPagamento,
''' descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, scadenze...)
''' attraverso cl.
''' </summary>
Module ModSQL_TabModalitaPagamento

    ''' <summary>
    ''' Modalità di pagamento ordinate per descrizione. strWhere è una clausola WHERE già pronta
    ''' (es. "WHERE IDModPagamento = 3"); Nothing o vuota le restituisce tutte. La tabella del
    ''' DataSet si chiama TabModalitaPagamento.
    ''' </summary>
    Public Function SQL_DSTabModalitaPagamento(ByVal strWhere As String) As DataSet
        If strWhere Is Nothing Then strWhere = ""
        Return cl._DataSet("SELECT * FROM TabModalitaPagamento " & strWhere & " ORDER BY descrizione", "TabModalitaPagamento")
    End Function

    ''' <summary>
    ''' True quando la modalità è un pagamento immediato (il documento nasce saldato).
    ''' </summary>
    Public Function SQL_PagamentoImmediato_InTabModalitaPagamento(ByVal intIDModPagamento As Integer) As Boolean
        Return cl.sqlScalar_bit("SELECT PagamentoImmediato FROM TabModalitaPagamento WHERE IDModPagamento = '" & intIDModPagamento & "'")
    End Function

    ''' <summary>
    ''' IDModPagamento della modalità marcata predefinita (la più bassa se sono più d'una); 0 se
    ''' nessuna lo è.
    ''' </summary>
    Public Function SQL_Predefinto_InTabModalitaPagamento() As Integer
        Return cl._sqlScalar_int("SELECT TOP 1 IDModPagamento FROM TabModalitaPagamento WHERE Predefinito = 1 ORDER BY IDModPagamento", Nothing)
    End Function

    ''' <summary>
    ''' Dove viene accreditato l'incasso della modalità (AccreditoIn, es. "Cassa" o "Banca");
    ''' vuoto se non impostato.
    ''' </summary>
    Public Function SQL_AccreditoIn_InTabModalitaPagamento(ByVal intIDModPagamento As Integer) As String
        Dim strAccredito As String = cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento = '" & intIDModPagamento & "'")
        If strAccredito Is Nothing Then Return ""
        Return Trim(strAccredito)
    End Function

End Module
