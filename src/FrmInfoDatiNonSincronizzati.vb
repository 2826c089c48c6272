''' <summary>
''' Elenco dei dati (documenti, movimenti) che la sincronizzazione tra sedi non ha copiato o
''' importato; il chiamante imposta strElencoDati e il messaggio in lblMessaggio.
''' </summary>
Public Class FrmInfoDatiNonSincronizzati

    Public strElencoDati As String

    Private Sub FrmInfoDatiNonSincronizzati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtElencoDati.Text = strElencoDati
        txtElencoDati.SelectionLength = 0
    End Sub

    Private Sub btnCopia_Click(sender As Object, e As EventArgs) Handles btnCopia.Click
        If txtElencoDati.TextLength > 0 Then Clipboard.SetText(txtElencoDati.Text)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
