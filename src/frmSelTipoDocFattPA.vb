''' <summary>
''' Primo passo della nuova fattura elettronica dal pannello principale: si sceglie il tipo di
''' documento e il pannello apre l'editor dei documenti in modalità fattura elettronica
''' (PannelloPrincipale.GeneraFatturaElettronica).
''' </summary>
Public Class frmSelTipoDocFattPA

    Private Sub frmSelTipoDocFattPA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Dim intTipoDoc As Integer = 2
        Dim strTipoFatt As String = Nothing
        If opzFIMM.Checked Then
            strTipoFatt = "FIMM"
        ElseIf opzFACC.Checked Then
            strTipoFatt = "FACC"
        ElseIf opzFNDA.Checked Then
            strTipoFatt = "FNDA"
        Else
            intTipoDoc = 12
        End If
        Dim pannello As PannelloPrincipale = CType(Me.Owner, PannelloPrincipale)
        Me.DialogResult = DialogResult.OK
        Me.Close()
        pannello.GeneraFatturaElettronica(intTipoDoc, strTipoFatt)
    End Sub

End Class
