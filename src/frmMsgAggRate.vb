''' <summary>
''' Chiede, al salvataggio di un documento con rate, se ricalcolare le rate. La risposta va nel
''' campo pubblico _ChooseAggRate del form proprietario (Form_Documenti, Form_RegFatture,
''' Form_FattCaricoMagazzino, Form_RegNCreditoForn): "AggRateSalvaDoc" ricalcola e salva,
''' "NoAggRateSalvaDoc" salva lasciando le rate; Annulla lo lascia a Nothing.
''' </summary>
Public Class frmMsgAggRate

    ''' <summary>Nome del form che ha aperto il messaggio.</summary>
    Public frmName As String

    Private Sub frmMsgAggRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub Scegli(ByVal strScelta As String)
        CType(Me.Owner, Object)._ChooseAggRate = strScelta
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAggRateSalva_Click(sender As Object, e As EventArgs) Handles btnAggRateSalva.Click
        Scegli("AggRateSalvaDoc")
    End Sub

    Private Sub btnSalvaNoAggRate_Click(sender As Object, e As EventArgs) Handles btnSalvaNoAggRate.Click
        Scegli("NoAggRateSalvaDoc")
    End Sub

End Class
