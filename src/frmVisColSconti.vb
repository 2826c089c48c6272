''' <summary>
''' Sceglie se lo storico degli sconti fornitori (dgElencoSconti della scheda articolo) mostra le
''' colonne Sconto 2 e Sconto 3. La scelta è salvata in ConfigGenerale.xml
''' (visColSc2StoricoFornitori, visColSc3StoricoFornitori) e applicata subito alla griglia del
''' form chiamante (Owner), se ne ha una.
''' </summary>
Public Class frmVisColSconti

    Private Sub frmVisColSconti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        chkSconto2.Checked = _visColSc2FornitoriStorico()
        chkSconto3.Checked = _visColSc3FornitoriStorico()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _AggiornaSc2InStoricoFornitori(chkSconto2.Checked)
        _AggiornaSc3InStoricoFornitori(chkSconto3.Checked)

        Dim dg As DataGridView = TryCast(ControlloNelForm(Owner, "dgElencoSconti"), DataGridView)
        If dg IsNot Nothing Then
            If dg.Columns.Contains("Col_Sconto2") Then dg.Columns("Col_Sconto2").Visible = chkSconto2.Checked
            If dg.Columns.Contains("Col_Sconto3") Then dg.Columns("Col_Sconto3").Visible = chkSconto3.Checked
        End If
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
