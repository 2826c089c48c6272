''' <summary>
''' Dialog that writes a start and end date into VariabiliGlobali and closes with OK only when the
''' start is not after the end. Both values are stored before the check, so a rejected pair stays in
''' the globals while the dialog remains open. The link sets both pickers to now, and equal dates
''' always pass the check.
''' </summary>
Public Class FiltraIntervalloDate
    Private Sub FiltraIntervalloDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        SelezionaDate()
    End Sub
    Public Sub SelezionaDate()
        ' Assegnazione variabili globali
        VariabiliGlobali.DataInizio = dteDataInizio.Text
        VariabiliGlobali.DataFine = dteDataFine.Text
        ' Controllo inizio < Fine ricerca
        If VariabiliGlobali.DataInizio > VariabiliGlobali.DataFine Then
            MessageBox.Show("La data Inizio non può essere maggiore della data Fine ricerca!", "Errore criterio ricerca", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dialogresult = DialogResult.OK
        Close()
    End Sub

    Private Sub lnkOggi1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOggi1.LinkClicked
        dteDataInizio.Value = (DateTime.Now)
        dteDataFine.Value = (DateTime.Now)
    End Sub
End Class
