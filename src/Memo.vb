''' <summary>
''' Promemoria dell'azienda corrente (TabMemo, letti con SQL_DSTabMemo): quelli da eseguire o tutti,
''' in ordine di data, con quelli scaduti in rosso. Nuovo apre NuovaNota (visNuovaNota), Modifica e
''' il doppio clic la aprono sul promemoria scelto; si possono segnare eseguiti o eliminare.
''' </summary>
Public Class Memo

    Private Sub Memo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Called before the first Filtra.
        NuovaNota.PreparaTabella()
        Filtra()
    End Sub

    Public Sub Filtra()
        ' Includes the current company's reminders and those with no company at all.
        Dim strCond As String = " AND (IDAzienda = '" & intIDAziendaCorrente & "' OR IDAzienda IS NULL)"
        ' A NULL Eseguito counts as not done.
        If opzDaEseguire.Checked Then strCond &= " AND ISNULL(Eseguito, 0) = 0"
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(SQL_DSTabMemo(strCond))
        dgMemo.DataSource = dt
        ColonneGriglia(dgMemo, "Data", "Data", "Oggetto", "Oggetto", "Testo", "Testo", "Eseguito", "Eseguito")
        For Each r As DataGridViewRow In dgMemo.Rows
            Dim data As Date? = ToNullableDate(r.Cells("Data").Value)
            ' Overdue means the date is before today and the reminder is not done. For example,
            ' yesterday with Eseguito False turns dark red, while today's date stays normal.
            If data.HasValue AndAlso data.Value.Date < DataNow.Date AndAlso Not DbBoolean(r.Cells("Eseguito").Value) Then
                r.DefaultCellStyle.ForeColor = Color.DarkRed
            End If
        Next
    End Sub

    Private Function IDCorrente() As Integer
        If dgMemo.CurrentRow Is Nothing Then Return 0
        Return DbInteger(dgMemo.CurrentRow.Cells("IDMemo").Value)
    End Function

    Private Sub opz_CheckedChanged(sender As Object, e As EventArgs) Handles opzDaEseguire.CheckedChanged, opzTutti.CheckedChanged
        ' Switching options fires CheckedChanged on both radio buttons, so only the one that
        ' became checked reloads. The Visible check skips the events raised before the form shows,
        ' because Load already filters.
        If DirectCast(sender, RadioButton).Checked AndAlso Me.Visible Then Filtra()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        visNuovaNota()
        Filtra()
    End Sub

    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        Dim intID As Integer = IDCorrente()
        If intID = 0 Then Exit Sub
        Dim frm As New NuovaNota
        frm.Owner = Me
        frm.Text = My.Application.Info.Title & " - Modifica Promemoria"
        frm.CaricaNota(intID)
        frm.ShowDialog()
        Filtra()
    End Sub

    Private Sub dgMemo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMemo.CellDoubleClick
        ' Header double clicks (RowIndex -1) are ignored.
        If e.RowIndex >= 0 Then btnModifica.PerformClick()
    End Sub

    Private Sub btnEseguito_Click(sender As Object, e As EventArgs) Handles btnEseguito.Click
        Dim intID As Integer = IDCorrente()
        If intID = 0 Then Exit Sub
        ' Toggles the status, so a done reminder goes back to pending.
        Dim bitEseguito As Boolean = Not DbBoolean(dgMemo.CurrentRow.Cells("Eseguito").Value)
        cl._ExecuteNonQueryParam("UPDATE TabMemo SET [Eseguito] = @Eseguito WHERE IDMemo = @IDMemo",
                                 New Dictionary(Of String, Object) From {{"@Eseguito", bitEseguito}, {"@IDMemo", intID}})
        ' Reloading reapplies the red colouring and, under "to do", drops reminders just marked as
        ' done.
        Filtra()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        Dim intID As Integer = IDCorrente()
        If intID = 0 Then Exit Sub
        If MessageBox.Show("Eliminare il promemoria selezionato?", "Promemoria", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        cl._sql_comando("DELETE FROM TabMemo WHERE IDMemo = '" & intID & "'")
        Filtra()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
