''' <summary>
''' Chiede l'aliquota IVA predefinita (TAB_PARAMETRI.AliquotaPredef, l'IDCodiceIva del codice scelto)
''' quando manca: visCorrispettivi la apre prima della registrazione dei corrispettivi e, dopo la
''' chiusura, rilegge il valore; senza un'aliquota salvata i corrispettivi non si aprono.
''' </summary>
Public Class frmImpostaAliqIva

    Private Sub frmImpostaAliqIva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaComboCodiciIva(cmbCodIva, False)
        ScegliInCombo(cmbCodIva, SQL_RicavaIDCodIvaPredef())
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim intIDCodIva As Integer = DbInteger(cmbCodIva.SelectedValue)
        If intIDCodIva = 0 Then
            MessageBox.Show("Scegliere l'aliquota IVA.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        cl._sql_comando("UPDATE TAB_PARAMETRI SET [AliquotaPredef] = '" & intIDCodIva & "'")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
