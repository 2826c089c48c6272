''' <summary>
''' Avviso di nuova versione disponibile sul server degli aggiornamenti. Il chiamante imposta la
''' versione sul server, le note e la pagina delle novità; la scelta dell'utente va in
''' SceltaInstAggiornamenti (1 = scaricare e installare, 0 = non ora).
''' </summary>
Public Class frmAggiornDisponibili

    Public strNumVerSuServer As String
    Public strInfoAggiornameni As String
    Public strPathFileHtmlUpd As String

    Private Sub frmAggiornDisponibili_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        SceltaInstAggiornamenti = 0
        lblVersioni.Text = "Versione installata: " & Application.ProductVersion & vbCrLf &
                           "Versione disponibile: " & strNumVerSuServer
        txtInfo.Text = If(strInfoAggiornameni, "").Trim()
        lnkNovita.Visible = Len2(strPathFileHtmlUpd) <> 0
    End Sub

    Private Sub lnkNovita_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkNovita.LinkClicked
        Try
            Process.Start(strPathFileHtmlUpd)
        Catch ex As Exception
            MessageBox.Show("Impossibile aprire la pagina delle novità." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnInstalla_Click(sender As Object, e As EventArgs) Handles btnInstalla.Click
        SceltaInstAggiornamenti = 1
        Me.Close()
    End Sub

    Private Sub btnNonOra_Click(sender As Object, e As EventArgs) Handles btnNonOra.Click
        SceltaInstAggiornamenti = 0
        Me.Close()
    End Sub

End Class
