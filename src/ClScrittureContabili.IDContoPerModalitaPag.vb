Partial Public Class ClScrittureContabili

    '*** UTILIZZATA PER LE SCRITTURA AUTOMATICHE
    Public Function IDContoPerModalitàPag(ByVal intModPag As Integer, ByVal IDBancaNs As String) As Integer
        Try

            ' AccreditoIn picks the branch, and only the exact values "Banca" and "Cassa" lead to
            ' an account.
            Dim strDestinazione = cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento='" & intModPag & "'")
            Dim intIDConto As Integer
            Select Case strDestinazione
                Case "Banca"
                    Dim IDBanca As Integer
                    If Len2(IDBancaNs) Then
                        ' Non-numeric text such as "abc" makes Convert.ToInt32 throw, which ends
                        ' in the warning and a result of 0.
                        IDBanca = Convert.ToInt32(IDBancaNs)
                    Else
                        IDBanca = 0
                    End If
                    ' IDBanca acts as a Boolean here: any nonzero ID reads TabBanche, while 0,
                    ' from blank input or "0", uses the default bank account.
                    If IDBanca Then
                        intIDConto = cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca='" & IDBanca & "'", Nothing)
                    Else
                        intIDConto = cl.idContoBancaPredefinito()
                    End If

                Case "Cassa"
                    intIDConto = cl.idContoCassaPredefinito()
                Case Else
                    intIDConto = 0
            End Select
            Return intIDConto

        Catch ex As Exception
            ' Callers get 0 on any failure, the same value as "no matching account", so they
            ' cannot tell the two apart.
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End Try
    End Function

End Class
