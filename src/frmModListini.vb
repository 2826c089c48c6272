''' <summary>
''' Sceglie il listino di una riga articolo: mostra i listini abilitati con il prezzo dell'articolo
''' in ciascuno. La scelta va a ModificaListiniInDg(articolo, listino, riga), che applica il prezzo.
''' </summary>
Public Class frmModListini

    Dim intIDArticolo As Integer
    Dim intIDCodiceIva As Integer

    ''' <summary>La griglia dei listini (la vendita touch ne alza le righe).</summary>
    Public ReadOnly Property dgListini As DataGridView
        Get
            Return dgElenco
        End Get
    End Property

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDArt As Integer, ByVal intIDCodIva As Integer, ByVal numRiga As Integer)
        intIDArticolo = intIDArt
        intIDCodiceIva = intIDCodIva
        Dim intListinoRiga As Integer = 0
        Try
            intListinoRiga = CInt(Mod_SqlDataHelper.DbDecimal(CType(frm.Controls.Find("dgDettagli", True)(0), DataGridView).Rows(numRiga).Cells("Listino").Value))
        Catch ex As Exception
        End Try
        InizializzaScelta(frm, intListinoRiga, numRiga)
    End Sub

    Protected Overrides ReadOnly Property ColonnaID As String
        Get
            Return "IDListino"
        End Get
    End Property

    Protected Overrides Function CaricaElenco() As DataTable
        Dim strSQL As String = "SELECT l.IDListino, l.Descrizione, p.Prezzo, p.PrezzoIvato FROM TabListiniDescrizione l " &
            "LEFT OUTER JOIN TabListiniPrezzi p ON p.IDListino = l.IDListino AND p.IDArticolo = " & intIDArticolo & " " &
            "WHERE l.abilitato = 'True' ORDER BY l.IDListino"
        Dim dt As DataTable = cl._DataSet(strSQL, "TabListiniDescrizione").Tables(0)
        ' The gross price of a list without one of its own follows the line's VAT code.
        For Each r As DataRow In dt.Rows
            If r("PrezzoIvato") Is DBNull.Value AndAlso r("Prezzo") IsNot DBNull.Value Then
                r("PrezzoIvato") = CalcoloIVA(CDec(r("Prezzo")), intIDCodiceIva)
            End If
        Next
        Return dt
    End Function

    Protected Overrides Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
        FormChiamante.ModificaListiniInDg(intIDArticolo, intID, numRigaChiamante)
    End Sub

End Class
