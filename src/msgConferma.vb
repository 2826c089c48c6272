''' <summary>
''' Conferma del salvataggio di una fattura o nota di accredito scritta con prezzi IVA inclusa
''' (Form_Documenti.SalvaDocConPrezziIvati). La risposta va in _SalvaDocConPrzIvati del
''' documento che la apre (Owner); con "Non mostrare più" e Sì la scelta è ricordata nel file di
''' configurazione (chkNonVisMsgDocPrzIvati per quel form), e il documento non chiede più.
''' </summary>
Public Class msgConferma

    Private Sub msgConferma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        ImpostaRisposta(False)
    End Sub

    Private Sub btnSi_Click(sender As Object, e As EventArgs) Handles btnSi.Click
        ImpostaRisposta(True)
        If chkNonVisMsgDocPrzIvati.Checked AndAlso Owner IsNot Nothing Then
            _Agg_StatoCheckBox("chkNonVisMsgDocPrzIvati", Owner.Name, True)
        End If
        DialogResult = DialogResult.Yes
        Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        ImpostaRisposta(False)
        Close()
    End Sub

    Private Sub ImpostaRisposta(ByVal bitSalva As Boolean)
        If TypeOf Owner Is Form_Documenti Then CType(Owner, Form_Documenti)._SalvaDocConPrzIvati = bitSalva
    End Sub

End Class
