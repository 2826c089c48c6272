#Region " Imports "

Imports Microsoft.Office.Interop
Imports Microsoft.ReportingServices
Imports Microsoft.Reporting.WinForms
Imports System.Threading.Tasks

#End Region

Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

#Region " Form-Events "

    ''' <summary>
    ''' Clicking the link runs the whole weight calculation, and awaiting it keeps the form
    ''' responsive while each weight lookup runs off the UI thread.
    ''' </summary>
    Private Async Sub lnkCalcolaTotPeso_Click(sender As Object, e As EventArgs) Handles lnkCalcolaTotPeso.Click
        Await _CalcolTotPesiAsync()
    End Sub
    Private Async Function _CalcolTotPesiAsync() As Task
        Try
            Dim _Tot_Peso_Vendite As Decimal = 0
            Dim _Tot_Peso_Acquisti As Decimal = 0
            ' The row count of the first table sets both the loop bound and the progress bar
            ' maximum, and with zero rows the loop is skipped and both totals stay 0.
            Dim _numRecProcessed As Integer = DSFiltraMovimenti.Tables(0).Rows.Count
            PrgBarCalcPeso.Invoke(
            Sub()
                PrgBarCalcPeso.Maximum = _numRecProcessed
                PrgBarCalcPeso.Value = 0
                PrgBarCalcPeso.Visible = True
            End Sub)
            For i As Integer = 0 To _numRecProcessed - 1
                Dim _Tipo_Mov As String = DSFiltraMovimenti.Tables(0).Rows(i)("TipologiaConto").ToString()
                Dim _Verso_Mov As String = DSFiltraMovimenti.Tables(0).Rows(i)("TipoMovimento").ToString()
                Dim _ID_Art As Integer = DSFiltraMovimenti.Tables(0).Rows(i)("IDArticolo")
                Dim _peso_singolo As Decimal
                ' Only two combinations are summed, each adding one item weight per row with no
                ' quantity factor. Example: rows Costo/CARICO weighing 2, Ricavo/SCARICO weighing
                ' 5 and Costo/SCARICO give purchases 2 and sales 5.
                If _Tipo_Mov = "Costo" AndAlso _Verso_Mov = "CARICO" Then
                    _peso_singolo = Await GetPesoAsync(_ID_Art)
                    _Tot_Peso_Acquisti += _peso_singolo
                ElseIf _Tipo_Mov = "Ricavo" AndAlso _Verso_Mov = "SCARICO" Then
                    _peso_singolo = Await GetPesoAsync(_ID_Art)
                    _Tot_Peso_Vendite += _peso_singolo
                End If
                PrgBarCalcPeso.Invoke(
                Sub()
                    ' i + 1 counts the rows finished, so the bar reaches Maximum on the last row.
                    PrgBarCalcPeso.Value = i + 1
                End Sub)
            Next
            lblTotPesoVendite.Invoke(Sub()
                                         ' Both totals are shown with SQL_intNumDecQta decimal
                                         ' places.
                                         lblTotPesoVendite.Text = "Tot. Peso vendite" & vbCrLf & FormatNumber(_Tot_Peso_Vendite, SQL_intNumDecQta)
                                     End Sub)
            lblTotPesoAcquisti.Invoke(Sub()
                                          lblTotPesoAcquisti.Text = "Tot. Peso acquisti" & vbCrLf & FormatNumber(_Tot_Peso_Acquisti, SQL_intNumDecQta)
                                      End Sub)
            PrgBarCalcPeso.Invoke(Sub() Me.__ext_Movimenti_CaricaDati())
        Catch ex As Exception
            ' Any failure, including a failed lookup, stops the loop before the labels are
            ' written, so they keep their previous text and the bar stays visible.
            MessageBox.Show("Errore durante il calcolo del peso: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Async Function GetPesoAsync(idArticolo As Integer) As Task(Of Decimal)

        ' Task.Run moves the query to the thread pool, and _sqlScalar_dec returns the article's
        ' Peso value as a Decimal.
        Return Await Task.Run(Function() VariabiliGlobali.DbSql._sqlScalar_dec($"SELECT Peso FROM ARTICOLI WHERE IDArticolo = {idArticolo}"))
    End Function
#End Region

End Class
